Public NotInheritable Class SplashScreen1

    '必要に応じてプロジェクト プロパティのアプリケーション ページからこのスプラッシュ スクリーンに
    ' 文字列を割り当てます:
    '   Title (文字列)。スプラッシュ スクリーンにおいてバージョン文字列をオーバーライドします。既定の動作では、
    '       アセンブリからタイトルを取得します。
    '   Description (文字列)。スプラッシュ スクリーンの説明文を付与します。既定の動作では、
    '       アセンブリから説明を取得します。
    '   Copyright (文字列)。スプラッシュ スクリーンにおいて著作権情報をオーバーライドします。
    '   その他すべての文字列は、参照コードで My.Application.SplashScreen を介して取得できます。

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Version.Text = String.Format(Version.Text,
                      My.Application.Info.Version.Major,
                      My.Application.Info.Version.Minor)

        ' Copyright 情報は My.Application.Info.Copyright を介してアセンブリ属性から取得されます
        Copyright.Text = My.Application.Info.Copyright

    End Sub

End Class
