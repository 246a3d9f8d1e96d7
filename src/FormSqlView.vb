Option Strict Off
Option Explicit On

Friend Class FormSqlView
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ サポート コード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    ''' <summary>
    ''' The form is kept between uses, so each opening shows the current sqlstr and no history
    ''' entry is picked yet.
    ''' </summary>
    Private Sub FormSqlView_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        cmbSqlHist.SelectedIndex = -1
        txtSql.Text = sqlstr
    End Sub

    Private Sub cmbSqlHist_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSqlHist.SelectedIndexChanged
        If cmbSqlHist.SelectedIndex = -1 Then Exit Sub
        txtSql.Text = cmbSqlHist.Text
    End Sub

    ''' <summary>
    ''' OK makes the edited text the statement. キャンセル closes without touching sqlstr.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        sqlstr = txtSql.Text
    End Sub
End Class
