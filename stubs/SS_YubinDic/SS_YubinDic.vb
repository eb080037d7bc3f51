' Plain stand-in for the vendor's postal-code dictionary installer, which cannot be had here.
' It installs nothing: it says what it is and ends with 0.
Module SS_YubinDic

    Sub Main()
        Console.WriteLine("SS_YubinDic stand-in: no dictionary is installed.")
    End Sub

End Module
