''' <summary>
''' Startup dialog whose labels are filled from the assembly information when the form loads.
''' </summary>
Public NotInheritable Class SplashScreen1

    '***********************************************************************
    '* SplashScreen1_Load()
    '*
    '* 概要：起動時にプロジェクトのプロパティの情報が設定されます。
    '*
    '* 引数: sender - sender
    '*       e - EventArgs
    '* 戻値:なし
    '*
    '* 備考:このプロジェクトではスプラッシュ画面を使用していませんが、
    '*        起動時のダイアログとしてこれを使用します。
    '*
    '*      アセンブリ情報の変更は、[プロジェクト] の [プロパティ] メニューを
    '*      クリックしてください。
    '***********************************************************************
    '                 終了              開始       ファイル
    '履歴      YYYY/MM/DD  YYYY/MM/DD  XXXX.XX    変更内容
    '----------------------------------------------------------------------------------------------
    '          2013/06/01 ~ 2013/06/01 V0.01      新規作成
    '----------------------------------------------------------------------------------------------
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'バージョン情報を Application クラスから設定
        If My.Application.Info.Title <> "" Then
            ' An empty title falls back to the assembly name.
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'タイトルが存在しない場合、実行ファイル名から取得
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' The designer text "version {0}.{1:00}" is the format string, so it must keep both
        ' placeholders. Minor is padded to two digits: version 1.2 shows as "version 1.02".
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
        ApplicationDescription.Text = My.Application.Info.Description
    End Sub

End Class
