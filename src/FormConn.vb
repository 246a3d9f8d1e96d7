Option Strict Off
Option Explicit On

Friend Class FormConn
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ サポート コード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    ''' <summary>
    ''' OK keeps what was typed for menuConn_Click. The button's DialogResult then closes the
    ''' form with OK, and キャンセル closes it with Cancel and keeps nothing.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        DBNAME = txtDsn.Text
        USERNAME = txtUser.Text
        PASSWORD = txtPassword.Text
        SCHEMANAME = txtSchema.Text
    End Sub
End Class
