' When the form loads, its label shows the word バージョン followed by the program's assembly version,
' read from My.Application.Info.Version.
Option Strict Off
Option Explicit On

Friend Class FormVersion
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ サポート コード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    Private Sub FormVersion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString()
    End Sub
End Class
