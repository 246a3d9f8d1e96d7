Option Strict Off
Option Explicit On

Friend Class FormSqlExec
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ サポート コード "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As FormSqlExec
    Public Shared ReadOnly Property DefInstance() As FormSqlExec
        Get
            ' A fresh form is made when none exists or the previous one was disposed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New FormSqlExec()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
    End Property
#End Region
End Class
