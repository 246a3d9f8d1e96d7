' Builds an SQL statement from mouse clicks on the column lists of up to three tables, shows it in
' txtSql, runs it over ODBC and shows the result in DataGrid1, with optional write-back of grid
' edits. Connecting works out the database kind from the ODBC driver name and fills the table
' combo boxes. Picking a table loads its columns through テーブル項目設定. Clicking a column adds it to
' whichever area (select, where, group, order) last took focus, as tracked in PastePos. Nearly
' every change calls SetSQL, which rebuilds sqlstr from the four areas, lstFrom and a row-limit
' clause shaped for the database, and menuExec_Click then runs that text.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Friend Class FormSqlWithMouse
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ サポート コード "
    ''' <summary>
    ''' Keeps the first instance as the shared default instance in two cases: when it is created
    ''' through DefInstance, which sets m_InitializingDefInstance around the New call, or when this
    ''' form's type is the one that declares the assembly entry point. Any failure while reading the
    ''' entry point is swallowed, so the form is still built.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Win32 list box helper that returns the index of the item under a screen point, or -1 when
    ''' the point is over no item. The caller passes Cursor.Position, which is in screen
    ''' coordinates, so no conversion is needed.
    ''' </summary>
    Private Declare Function LBItemFromPt Lib "comctl32" (ByVal hLB As Integer, ByVal x As Integer, ByVal y As Integer, ByVal bAutoScroll As Integer) As Integer

    <STAThread()> Public Shared Sub Main()
        Dim frm As New FormSqlWithMouse
        Application.Run(frm)
    End Sub
#End Region

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As FormSqlWithMouse
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily makes a new form whenever the stored one is missing or disposed. The flag makes the
    ''' constructor store the new object as the default instance.
    ''' </summary>
    Public Shared Property DefInstance() As FormSqlWithMouse
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FormSqlWithMouse()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As FormSqlWithMouse)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' ARGB value passed to Color.FromArgb by SetBackColor to mark the input area that currently
    ''' has focus.
    ''' </summary>
    Const SELBACKCOLOR As Integer = &HFFFFFFC0
    ''' <summary>
    ''' Target area for clicked columns: 1 select list, 2 where text, 3 group list, 4 order list.
    ''' The Enter handlers of those controls and the Activated handler set it.
    ''' </summary>
    Dim PastePos As Short
    ''' <summary>
    ''' Scratch buffer that SetSQL reuses for each clause in turn.
    ''' </summary>
    Dim listtmp() As String
    ''' <summary>
    ''' Number of table slots (cmbTable, lstKoumoku, lstType indices 0..2). Slot n gets the alias
    ''' "a", "b" or "c" from Chr(Asc("a") + n).
    ''' </summary>
    Const MAXTABLECNT As Short = 3
    Dim sv As New FormSqlView

    ''' <summary>
    ''' Starts at 0, which matches no DB_ constant, so SetSQL yields no statement until
    ''' menuConn_Click sets a kind.
    ''' </summary>
    Dim dbKind As Integer

    Const DB_SQLSERVER As Short = 1
    Const DB_ORACLE As Short = 2
    Const DB_DB2 As Short = 3
    Const DB_POSTGRESQL As Short = 4
    Const DB_UNKNOWN As Short = -1

    ''' <summary>
    ''' Substrings looked for in OdbcConnection.Driver. They are checked in the order SQLSRV, OR,
    ''' DB2, PSQL, and the first match wins.
    ''' </summary>
    Const DRVN_SQLSERVER As String = "SQLSRV"
    Const DRVN_ORACLE As String = "OR"
    Const DRVN_DB2 As String = "DB2"
    Const DRVN_POSTGRESQL As String = "PSQL"

    ''' <summary>
    ''' Mode 0 toggles between the other two. Mode 1 locks txtSql as a read-only preview. Mode 2
    ''' unlocks it for hand editing, highlighted and focused. While txtSql is enabled, column clicks
    ''' only go to the clipboard (see lstKoumoku_SelectedIndexChanged).
    ''' </summary>
    Sub SQLEditMode(Optional ByVal mode As Integer = 0)
        Select Case mode
            Case 0
                If txtSql.Enabled = True Then
                    SQLEditMode(1)
                Else
                    SQLEditMode(2)
                End If
            Case 1
                Label11.Text = "実行されるSQL文："
                txtSql.Enabled = False
                txtSql.BackColor = System.Drawing.Color.White
                txtSql.ForeColor = System.Drawing.Color.Black
            Case 2
                Label11.Text = "SQL文編集モード："
                txtSql.Enabled = True
                txtSql.BackColor = System.Drawing.Color.Blue
                txtSql.ForeColor = System.Drawing.Color.Yellow
                txtSql.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Resets all four input areas to white so that only the area SetBackColor marks next stays
    ''' highlighted.
    ''' </summary>
    Sub ClearAllBackColor()
        lstSelect.BackColor = System.Drawing.Color.White
        txtWhere.BackColor = System.Drawing.Color.White
        lstGroup.BackColor = System.Drawing.Color.White
        lstOrder.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Fills the column list and type list of one table slot, then rebuilds lstFrom from every
    ''' non-empty slot. It returns False on any error, such as a failed query, through the On Error
    ''' handler.
    ''' </summary>
    Function テーブル項目設定(ByRef intIndex As Short) As Boolean
        テーブル項目設定 = False
        On Error GoTo bye

        ' Both lists are cleared even when the slot is blank, so choosing the empty entry removes
        ' that table's columns.
        lstKoumoku(intIndex).Items.Clear()
        lstType(intIndex).Items.Clear()

        If cmbTable(intIndex).Text <> "" Then

            Dim tblname As String = cmbTable(intIndex).Text

            ' Selects all columns only to read the result's column metadata, with a 20-second
            ' timeout.
            sqlstr = "SELECT * FROM " & SCHEMANAME & "." + tblname

            strConn = "DSN=" & DBNAME & ";" & _
                        "UID=" & USERNAME & ";" & _
                        "PWD=" & PASSWORD
            adapter = New OdbcDataAdapter(sqlstr, strConn)
            adapter.SelectCommand.CommandTimeout = 20
            Dim ds As New DataSet
            adapter.Fill(ds, "項目一覧")
            dt = ds.Tables("項目一覧")

            Dim dc As DataColumn

            ' The same two leading entries go into both lists so that index i in lstKoumoku and
            ' lstType always refers to the same column. The mouse-move tooltip and the selection
            ' sync depend on this.
            lstKoumoku(intIndex).Items.Add("*")
            lstKoumoku(intIndex).Items.Add("count(*)")
            lstType(intIndex).Items.Add("*")
            lstType(intIndex).Items.Add("count(*)")

            For Each dc In dt.Columns
                lstKoumoku(intIndex).Items.Add(dc.ColumnName)
                ' Drops the first seven characters of the .NET type name, for example
                ' "System.Int32" becomes "Int32".
                lstType(intIndex).Items.Add(dc.DataType.ToString.Substring(7))
            Next

        End If

        lstFrom.Items.Clear()
        For bindex As Short = 0 To MAXTABLECNT - 1
            If cmbTable(bindex).Text <> "" Then
                Dim tblname As String = cmbTable(bindex).Text
                ' Each entry is "schema.table alias", for example slot 1 holding ORDERS with
                ' schema S gives "S.ORDERS b", matching the "b." prefix put on that slot's
                ' columns.
                lstFrom.Items.Add(SCHEMANAME & "." & tblname & " " & Chr(Asc("a") + bindex))
            End If
        Next

        テーブル項目設定 = True
        Exit Function
bye:
        Return False
    End Function

    ''' <summary>
    ''' Maps a numeric type code to a display name padded to eight characters. Unknown codes give
    ''' "型不明".
    ''' </summary>
    Function GetFieldType(ByRef intType As Short) As String
        Dim retstr As String = "型不明"

        Select Case intType
            Case 2 '	adSmallInt	システム依存の符号付き整数(2バイト)
                retstr = "SMALLINT"
            Case 3 ' adInteger	システム依存の符号付き整数(4バイト)
                retstr = "INTEGER "
            Case 129 ' adChar	Null終端1バイト文字列型データ
                retstr = "CHAR    "
            Case 133 ' adDate	日付(0:00:1899/12/31から23:59:9999/12/31)
                retstr = "DATE    "
            Case 131 ' adNumeric	精度と基数を指定した、設定した主精度の10進数
                retstr = "DECIMAL "
            Case 200 ' adVarChar	Null終端1バイト文字列型データ
                retstr = "VARCHAR "
            Case Else
                retstr = "型不明"
        End Select

        Return retstr
    End Function

    ''' <summary>
    ''' Returns the text between the first "(" and the last ")", for example "Sales (T_SALES)" gives
    ''' "T_SALES". With no parentheses both positions are 0, Mid gets length -1 and raises, and the
    ''' handler returns the input unchanged.
    ''' </summary>
    Function GetTableName(ByRef cmbtblname As String) As String
        On Error GoTo bye
        Dim iStart As Short = InStr(cmbtblname, "(")
        Dim iEnd As Short = InStrRev(cmbtblname, ")")
        GetTableName = Mid(cmbtblname, iStart + 1, iEnd - iStart - 1)
        Exit Function
bye:
        GetTableName = cmbtblname
    End Function

    ''' <summary>
    ''' Late-bound through Object, which relies on Option Strict Off, so any control with a
    ''' BackColor can be passed.
    ''' </summary>
    Sub SetBackColor(ByRef obj As Object)
        obj.BackColor = System.Drawing.Color.FromArgb(SELBACKCOLOR)
    End Sub

    ''' <summary>
    ''' Rebuilds sqlstr from the four input areas, lstFrom, cmbFF and dbKind, and copies it to
    ''' txtSql. It leaves sqlstr empty and txtSql untouched when lstSelect or lstFrom has no items.
    ''' </summary>
    Sub SetSQL()
        sqlstr = ""

        Dim i As Short, l_count As Short
        Dim lst As Object

        '項目
        lst = lstSelect
        l_count = CShort(lst.Items.Count)
        If l_count = 0 Then
            Exit Sub
        End If
        ' ReDim to l_count gives l_count+1 slots, so the last one stays empty and Join leaves a
        ' trailing comma. For items "a.ID","a.NAME" the result is "a.ID,a.NAME,", and the next
        ' step turns that last comma into the space that separates this clause from the next.
        ReDim listtmp(l_count)
        For i = 0 To l_count - 1
            listtmp(i) = lst.Items.Item(i)
        Next
        Dim selstr As String
        Dim koumoku As String
        koumoku = Join(listtmp, ",")
        Mid(koumoku, Len(koumoku), 1) = " "
        selstr = "SELECT " & koumoku

        'テーブル
        lst = lstFrom
        l_count = CShort(lst.items.count)
        If l_count = 0 Then
            Exit Sub
        End If
        ReDim listtmp(l_count)
        For i = 0 To l_count - 1
            listtmp(i) = lst.Items.Item(i)
        Next
        Dim fromstr As String
        Dim table As String
        table = Join(listtmp, ",")
        Mid(table, Len(table), 1) = " "
        fromstr = "FROM " & table

        'ＷＨＥＲＥ
        Dim wherestr As String
        wherestr = ""
        If txtWhere.Text <> "" Then wherestr = "WHERE " & txtWhere.Text & " "

        '集関数
        lst = lstGroup
        Dim groupstr As String
        groupstr = ""
        l_count = CShort(lst.items.count)
        If l_count <> 0 Then
            ReDim listtmp(l_count)
            For i = 0 To l_count - 1
                listtmp(i) = lst.Items.Item(i)
            Next
            Dim group As String
            group = Join(listtmp, ",")
            Mid(group, Len(group), 1) = " "
            groupstr = "GROUP BY " & group
        End If

        'ＯＲＤＥＲ
        lst = lstOrder
        Dim orderstr As String
        orderstr = ""
        l_count = CShort(lst.items.count)
        If l_count <> 0 Then
            ReDim listtmp(l_count)
            For i = 0 To l_count - 1
                listtmp(i) = lst.Items.Item(i)
            Next
            Dim order As String
            If chkDesc.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                order = Join(listtmp, ",")
                Mid(order, Len(order), 1) = " "
            Else
                ' With the trailing empty slot, items "a.ID","b.DT" join to "a.ID DESC,b.DT
                ' DESC,". Replacing the last character gives "a.ID DESC,b.DT DESC ", so every
                ' order key is descending.
                order = Join(listtmp, " DESC,")
                Mid(order, Len(order), 1) = " "
            End If
            orderstr = "ORDER BY " & order
        End If

        Dim firstc As String = ""
        ' cmbFF holds a row limit. Empty or "すべて" means no limit. The text is inserted as typed.
        If Not (cmbFF.Text = "" Or cmbFF.Text = "すべて") Then
            Select Case dbKind
                Case DB_SQLSERVER
                    firstc = "TOP " & cmbFF.Text & " "
                Case DB_ORACLE
                    firstc = "ROWNUM <= " & cmbFF.Text & " "
                Case DB_DB2
                    firstc = "FETCH FIRST " & cmbFF.Text & " rows only "
                Case DB_POSTGRESQL
                    firstc = "LIMIT " & cmbFF.Text & " "
            End Select
        End If

        Select Case dbKind
            Case DB_SQLSERVER
                ' Splits after the 7 characters of "SELECT " so that, with limit 10, "SELECT a.ID
                ' " becomes "SELECT TOP 10 a.ID ".
                sqlstr = selstr.Substring(0, 7) & firstc & selstr.Substring(7) & fromstr & wherestr & groupstr & orderstr
            Case DB_ORACLE
                ' ROWNUM is a WHERE condition here, so it needs a WHERE of its own or an AND after
                ' the user's condition, for example "WHERE x=1 AND ROWNUM <= 10 ".
                If firstc <> "" Then
                    If wherestr = "" Then
                        wherestr = "WHERE "
                    Else
                        wherestr &= "AND "
                    End If
                End If
                sqlstr = selstr & fromstr & wherestr & firstc & groupstr & orderstr
            Case DB_DB2
                ' DB2 and PostgreSQL put the limit after ORDER BY, at the very end of the
                ' statement.
                sqlstr = selstr & fromstr & wherestr & groupstr & orderstr & firstc
            Case DB_POSTGRESQL
                sqlstr = selstr & fromstr & wherestr & groupstr & orderstr & firstc
        End Select

        txtSql.Text = sqlstr
    End Sub

    ''' <summary>
    ''' Only clears sqlstr. The rebuild comes from the CheckedChanged handler on the same box.
    ''' </summary>
    Private Sub chkDesc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDesc.CheckStateChanged
        sqlstr = ""
    End Sub

    Private Sub cmbFF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFF.TextChanged
        sqlstr = ""
        SetSQL()
    End Sub

    Private Sub cmbFF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFF.SelectedIndexChanged
        sqlstr = ""
        SetSQL()
    End Sub

    Private Sub cmbTable_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTable.SelectedIndexChanged
        ' cmbTable is a control array, and GetIndex gives the slot of the combo that raised the
        ' event.
        Dim intIndex As Short = cmbTable.GetIndex(eventSender)

        If Not テーブル項目設定(intIndex) Then MsgBox("テーブル項目の設定に失敗しました。")

        sqlstr = ""
        SetSQL()
    End Sub

    ''' <summary>
    ''' These buttons type SQL pieces at the caret in txtWhere, replacing any selection, and then
    ''' return focus so the caret stays there. The TextChanged handler rebuilds the statement after
    ''' each one.
    ''' </summary>
    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        txtWhere.SelectedText = "("
        txtWhere.Focus()
    End Sub

    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        txtWhere.SelectedText = ")"
        txtWhere.Focus()
    End Sub

    Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
        txtWhere.SelectedText = " AND" & vbCrLf
        txtWhere.Focus()
    End Sub

    Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
        txtWhere.SelectedText = " OR" & vbCrLf
        txtWhere.Focus()
    End Sub

    Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
        txtWhere.SelectedText = "<"
        txtWhere.Focus()
    End Sub

    Private Sub Command15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command15.Click
        txtWhere.SelectedText = ">"
        txtWhere.Focus()
    End Sub

    Private Sub Command16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command16.Click
        txtWhere.SelectedText = " NOT "
        txtWhere.Focus()
    End Sub

    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        txtWhere.SelectedText = " = "
        txtWhere.Focus()
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        txtWhere.SelectedText = " LIKE "
        txtWhere.Focus()
    End Sub

    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        txtWhere.SelectedText = " IN "
        txtWhere.Focus()
    End Sub

    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        txtWhere.SelectedText = "'"
        txtWhere.Focus()
    End Sub

    ''' <summary>
    ''' Sends focus to the select list and makes it the default target for clicked columns.
    ''' </summary>
    Private Sub FormSqlWithMouse_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        lstSelect.Focus()
        PastePos = 1
    End Sub

    Private Sub FormSqlWithMouse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each form load starts an empty SQL history in sv, and menuExec_Click adds to it.
        sv.cmbSqlHist.Items.Clear()

        cmbFF.Items.Add("すべて")
        cmbFF.Items.Add("1")
        cmbFF.Items.Add("5")
        cmbFF.Items.Add("10")
        cmbFF.Items.Add("50")
        cmbFF.Items.Add("100")
        cmbFF.Items.Add("500")
        cmbFF.Items.Add("1000")

        ' Timeout values in seconds for menuExec_Click. An empty box means 60.
        cmbTimeOut.Items.Add("0")
        cmbTimeOut.Items.Add("10")
        cmbTimeOut.Items.Add("30")
        cmbTimeOut.Items.Add("60")
        cmbTimeOut.Items.Add("120")
        cmbTimeOut.Items.Add("300")
        cmbTimeOut.Items.Add("600")
        ' Starts in preview mode with every connection-dependent command disabled.
        SQLEditMode(1)
        SetCont(False)
    End Sub

    ''' <summary>
    ''' Clicking a caption label moves focus into its area, which sets PastePos through that area's
    ''' Enter handler. Double-clicking the label clears the area.
    ''' </summary>
    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        lstSelect.Focus()
    End Sub

    Private Sub Label1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.DoubleClick
        lstSelect.Items.Clear()
    End Sub

    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        txtWhere.Focus()
    End Sub

    Private Sub Label4_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.DoubleClick
        txtWhere.Text = ""
    End Sub

    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        lstGroup.Focus()
    End Sub

    Private Sub Label6_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.DoubleClick
        lstGroup.Items.Clear()
    End Sub

    Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
        lstOrder.Focus()
    End Sub

    Private Sub Label7_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.DoubleClick
        lstOrder.Items.Clear()
    End Sub

    ''' <summary>
    ''' Clicking an item in the group list deletes it. The -1 check skips the event when no item is
    ''' selected. The select and order lists work the same way.
    ''' </summary>
    Private Sub lstGroup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroup.SelectedIndexChanged
        If lstGroup.SelectedIndex = -1 Then Exit Sub
        lstGroup.Items.RemoveAt(lstGroup.SelectedIndex)
        SetSQL()
    End Sub

    Private Sub lstGroup_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroup.Enter
        ClearAllBackColor()
        SetBackColor(lstGroup)
        PastePos = 3
    End Sub

    Private Sub lstKoumoku_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstKoumoku.SelectedIndexChanged
        ' Slot index of the clicked column list. The column name gets that slot's alias letter.
        Dim intIndex As Short = lstKoumoku.GetIndex(eventSender)
        Dim insstr As String
        If lstKoumoku(intIndex).SelectedIndex = -1 Then Exit Sub

        ' Entries 0 and 1 ("*" and "count(*)") are used bare. Any other column becomes
        ' "alias.column", for example "a.NAME" in slot 0.
        If lstKoumoku(intIndex).SelectedIndex = 0 Or lstKoumoku(intIndex).SelectedIndex = 1 Then
            insstr = lstKoumoku(intIndex).Text
        Else
            insstr = Chr(Asc("a") + intIndex) & "." & lstKoumoku(intIndex).Text
        End If

        ' In edit mode the qualified name only goes to the clipboard so it can be pasted by hand
        ' into txtSql.
        If txtSql.Enabled = True Then
            Clipboard.SetDataObject(insstr, True)
            Exit Sub
        End If

        ' The clipboard gets the bare column name, while insstr holds the qualified name.
        Clipboard.SetDataObject(lstKoumoku(intIndex).Text, True)

        Dim lst
        Select Case PastePos
            Case 1
                lst = lstSelect
            Case 2
                lst = txtWhere
            Case 3
                lst = lstGroup
            Case 4
                lst = lstOrder
        End Select

        ' The where area is a text box and gets the name at the caret. The other three areas are
        ' lists and get a new item.
        If PastePos = 2 Then
            lst.SelectedText = insstr
        Else
            ' When the sum box is ticked and the target is the select list, Right drops the
            ' two-character alias, so "b.PRICE" becomes "SUM(b.PRICE) AS PRICEの合計".
            If PastePos = 1 And chkSum.CheckState <> System.Windows.Forms.CheckState.Unchecked And insstr <> "*" And insstr <> "count(*)" Then
                lst.items.add("SUM(" & insstr & ") AS " & Microsoft.VisualBasic.Right(insstr, Len(insstr) - 2) & "の合計")
            Else
                lst.items.add(insstr)
            End If
        End If
        lst.focus()
        sqlstr = ""
        SetSQL()

        ' Selects the matching row in the type list. This relies on both lists sharing indices.
        lstType(intIndex).SetSelected(lstKoumoku(intIndex).SelectedIndex, True)

    End Sub

    Private Sub lstOrder_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstOrder.SelectedIndexChanged
        If lstOrder.SelectedIndex = -1 Then Exit Sub
        lstOrder.Items.RemoveAt(lstOrder.SelectedIndex)
        SetSQL()
    End Sub

    Private Sub lstOrder_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstOrder.Enter
        ClearAllBackColor()
        SetBackColor(lstOrder)
        PastePos = 4
    End Sub

    Private Sub lstSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSelect.SelectedIndexChanged
        If lstSelect.SelectedIndex = -1 Then Exit Sub
        lstSelect.Items.RemoveAt(lstSelect.SelectedIndex)
        SetSQL()
    End Sub

    Private Sub lstSelect_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSelect.Enter
        ClearAllBackColor()
        SetBackColor(lstSelect)
        PastePos = 1
    End Sub

    Private Sub txtWhere_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWhere.TextChanged
        sqlstr = ""
        SetSQL()
    End Sub

    Private Sub txtWhere_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWhere.Enter
        ClearAllBackColor()
        SetBackColor(txtWhere)
        PastePos = 2
    End Sub

    ''' <summary>
    ''' Unbinds the grid from its data.
    ''' </summary>
    Public Sub VB6_RemoveADODataBinding()
        DataGrid1.DataSource = Nothing
    End Sub

    Private Sub chkDesc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDesc.CheckedChanged
        SetSQL()
    End Sub

    ''' <summary>
    ''' The update command is enabled only when the grid shows at least one row.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        If DataGrid1.VisibleRowCount < 1 Then Return
        menuUpd.Enabled = True
        tbbUpd.Enabled = True
    End Sub

    Private Sub Label11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.DoubleClick
        SQLEditMode()
    End Sub

    Private Sub menuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the connection dialog, then reads the shared DBNAME, USERNAME, PASSWORD and
    ''' SCHEMANAME. It detects the database kind from the driver name, lists the tables of the
    ''' schema in all three table combos and enables the connected commands. Any error jumps to the
    ''' connection-failure message.
    ''' </summary>
    Private Sub menuConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuConn.Click
        Dim connfrm As New FormConn
        Dim ret As System.Windows.Forms.DialogResult
        On Error GoTo bye

        ret = connfrm.ShowDialog()
        connfrm.Dispose()
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub

        For i As Short = 0 To MAXTABLECNT - 1
            lstKoumoku(i).Items.Clear()
            lstType(i).Items.Clear()
        Next

        ' An empty schema defaults to the user name. The table list and every later "schema.table"
        ' reference use it.
        If SCHEMANAME = "" Then
            SCHEMANAME = USERNAME
        End If

        strConn = "DSN=" & DBNAME & ";" & _
                    "UID=" & USERNAME & ";" & _
                    "PWD=" & PASSWORD
        Dim conn As System.Data.Odbc.OdbcConnection
        conn = New OdbcConnection(strConn)
        conn.Open()
        If conn.Driver.IndexOf(DRVN_SQLSERVER) <> -1 Then
            dbKind = DB_SQLSERVER
            Me.Text = "マウスでSQL - SQL Server"
        ElseIf conn.Driver.IndexOf(DRVN_ORACLE) <> -1 Then
            dbKind = DB_ORACLE
            Me.Text = "マウスでSQL - Oracle"
        ElseIf conn.Driver.IndexOf(DRVN_DB2) <> -1 Then
            dbKind = DB_DB2
            Me.Text = "マウスでSQL - DB2"
        ElseIf conn.Driver.IndexOf(DRVN_POSTGRESQL) <> -1 Then
            dbKind = DB_POSTGRESQL
            Me.Text = "マウスでSQL - PostgreSQL"
        Else
            dbKind = DB_UNKNOWN
            Me.Text = "マウスでSQL"
            MsgBox("データベースの種別が不明です。", MsgBoxStyle.Exclamation)
            ' An unrecognised driver leaves dbKind at DB_UNKNOWN and the commands still disabled,
            ' so nothing further can be built.
            conn.Close()
            Exit Sub
        End If

        Select Case dbKind
            Case DB_SQLSERVER
                ' "?" is an ODBC positional placeholder, filled from the parameter added below.
                ' The Oracle query reads the current user's tables and has no placeholder, so it
                ' gets no parameter.
                sqlstr = "SELECT table_name FROM information_schema.tables WHERE table_schema = ?"
            Case DB_ORACLE
                sqlstr = "SELECT table_name FROM user_tables"
            Case DB_DB2
                sqlstr = "SELECT name FROM sysibm.systables WHERE creator = ?"
            Case DB_POSTGRESQL
                sqlstr = "SELECT table_name FROM information_schema.tables WHERE table_schema = ?"
        End Select

        adapter = New OdbcDataAdapter(sqlstr, conn)
        adapter.SelectCommand.CommandTimeout = 20
        If dbKind <> DB_ORACLE Then
            adapter.SelectCommand.Parameters.Add("@schema", OdbcType.VarChar).Value = SCHEMANAME
        End If

        ds = New DataSet
        adapter.Fill(ds, "テーブル一覧")
        conn.Close()
        dt = ds.Tables("テーブル一覧")

        Dim dr As DataRow

        cmbTable(0).Items.Clear()
        cmbTable(1).Items.Clear()
        cmbTable(2).Items.Clear()

        ' The blank first entry lets the user empty a table slot again.
        cmbTable(0).Items.Add("")
        cmbTable(1).Items.Add("")
        cmbTable(2).Items.Add("")

        For Each dr In dt.Rows
            cmbTable(0).Items.Add(dr(0))
            cmbTable(1).Items.Add(dr(0))
            cmbTable(2).Items.Add(dr(0))
        Next

        ' SetCont compares against False, so any non-zero value selects the connected layout.
        SetCont(1)
        Exit Sub

bye:
        MsgBox("データベースに接続できませんでした。", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Unlike menuClear_Click, this also empties the table combos and column lists and returns the
    ''' menus to the disconnected state.
    ''' </summary>
    Private Sub menuDisconn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDisconn.Click
        lstSelect.Items.Clear()
        txtWhere.Text = ""
        lstGroup.Items.Clear()
        lstOrder.Items.Clear()
        cmbFF.Text = ""
        cmbTimeOut.Text = ""
        DataGrid1.DataSource = Nothing
        sqlstr = ""
        txtSql.Text = ""

        For i As Integer = 0 To MAXTABLECNT - 1
            lstKoumoku(i).Items.Clear()
            lstType(i).Items.Clear()
            cmbTable(i).Items.Clear()
        Next

        lstFrom.Items.Clear()
        SetCont(False)

        Me.Text = "マウスでSQL"
    End Sub

    Private Sub menuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEdit.Click
        ' After the dialog closes, txtSql shows whatever sqlstr then holds.
        sv.ShowDialog()
        txtSql.Text = sqlstr
    End Sub

    ''' <summary>
    ''' Resets the query inputs but keeps the loaded table lists, so the user stays connected.
    ''' Setting each cmbTable text to "" may in turn clear the slot's columns through its event.
    ''' </summary>
    Private Sub menuClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuClear.Click
        lstSelect.Items.Clear()
        txtWhere.Text = ""
        lstGroup.Items.Clear()
        lstOrder.Items.Clear()
        chkSum.Checked = False
        chkDesc.Checked = False
        For i As Integer = 0 To MAXTABLECNT - 1
            cmbTable(i).Text = ""
        Next
        cmbFF.Text = ""
        cmbTimeOut.Text = ""
        DataGrid1.DataSource = Nothing
        sqlstr = ""
        txtSql.Text = ""
    End Sub

    Private Sub menuCreat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCreat.Click
        SetSQL()
    End Sub

    ''' <summary>
    ''' Dispatches on the button caption, so renaming a caption silently stops its command.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text
            Case "終了"
                Me.Dispose()
            Case "接続"
                menuConn_Click(sender, e)
            Case "切断"
                menuDisconn_Click(sender, e)
            Case "更新"
                menuUpd_Click(sender, e)
            Case "編集"
                menuEdit_Click(sender, e)
            Case "実行"
                menuExec_Click(sender, e)
            Case "再作成"
                menuCreat_Click(sender, e)
            Case "クリア"
                menuClear_Click(sender, e)
            Case "ヘルプ"
                menuDoc_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Runs the trimmed text of txtSql exactly as shown, so hand edits are kept. It rebuilds only
    ''' when the box is empty, and any error, including an empty statement or a non-numeric timeout,
    ''' ends in the "incomplete SQL" message.
    ''' </summary>
    Private Sub menuExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExec.Click
        Dim com As System.Data.Odbc.OdbcCommand
        Dim conn As System.Data.Odbc.OdbcConnection

        On Error GoTo bye

        SQLEditMode(1)
        sqlstr = txtSql.Text.Trim()

        If sqlstr = "" Then SetSQL()
        If sqlstr = "" Then GoTo bye

        If cmbTimeOut.Text = "" Then
            TIMEOUT = 60
        Else
            TIMEOUT = CShort(cmbTimeOut.Text)
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' A progress window is shown, and DoEvents lets it paint before the blocking query starts.
        FormSqlExec.DefInstance.Show()
        System.Windows.Forms.Application.DoEvents()

        sv.cmbSqlHist.Items.Add(sqlstr)

        strConn = "DSN=" & DBNAME & ";" & _
            "UID=" & USERNAME & ";" & _
            "PWD=" & PASSWORD

        ' A statement counts as a query when its first six characters are "SELECT", compared
        ' without regard to case. Anything else is run with ExecuteNonQuery instead of being
        ' loaded into the grid.
        If Microsoft.VisualBasic.Left(Trim(sqlstr), 6).ToUpper() = "SELECT" Then
            adapter1 = New OdbcDataAdapter(sqlstr, strConn)
            adapter1.SelectCommand.CommandTimeout = TIMEOUT
            ' The command builder creates the insert, update and delete commands from this SELECT,
            ' which lets menuUpd_Click call adapter1.Update on the same ds.
            autogen = New OdbcCommandBuilder(adapter1)

            ds = New DataSet
            adapter1.Fill(ds, "結果")
            dt = ds.Tables("結果")

            DataGrid1.SetDataBinding(ds, "結果")
            DataGrid1.Visible = True
            DataGrid1.CaptionText = "検索結果"
            ' Update stays disabled until the grid is entered with rows visible.
            tbbUpd.Enabled = False
        Else
            conn = New OdbcConnection(strConn)
            com = New OdbcCommand(sqlstr, conn)
            com.CommandTimeout = 20
            conn.Open()
            com.ExecuteNonQuery()
            conn.Close()
            DataGrid1.DataSource = Nothing
            DataGrid1.CaptionText = "SQL文実行完了"
            DataGrid1.Visible = True
            tbbUpd.Enabled = False
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        FormSqlExec.DefInstance.Hide()
        Exit Sub

bye:
        ' conn is set only on the non-SELECT path, so it is Nothing when a SELECT fails.
        If Not conn Is Nothing Then conn.Close()
        MsgBox("ＳＱＬ文が不完全のため、実行できません。", vbExclamation)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        FormSqlExec.DefInstance.Hide()

    End Sub

    ''' <summary>
    ''' Shows the type of the column under the mouse as a tooltip by reading the type list at the
    ''' same index.
    ''' </summary>
    Private Sub lstKoumoku_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstKoumoku.MouseMove
        Dim intIndex As Short = lstKoumoku.GetIndex(sender)

        Dim idx As Integer
        Dim pointCursor As Point
        pointCursor = System.Windows.Forms.Cursor.Position
        idx = LBItemFromPt(lstKoumoku(intIndex).Handle.ToInt32(), pointCursor.X, pointCursor.Y, False)

        If idx = -1 Then
            ToolTip1.SetToolTip(lstKoumoku(intIndex), "")
        Else
            Try
                ToolTip1.SetToolTip(lstKoumoku(intIndex), lstType(intIndex).Items(idx))
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' mode = False is a numeric comparison under Option Strict Off, so 0 or False gives the
    ''' disconnected layout and anything else the connected one. Update stays off in both, and
    ''' DataGrid1_Enter turns it on.
    ''' </summary>
    Private Sub SetCont(ByVal mode As Integer)

        If mode = False Then
            menuConn.Enabled = True
            menuDisconn.Enabled = False
            menuUpd.Enabled = False
            menuExec.Enabled = False
            menuEdit.Enabled = False
            menuCreat.Enabled = False
            menuClear.Enabled = False

            tbbExit.Enabled = True
            tbbConn.Enabled = True
            tbbDisconn.Enabled = False
            tbbUpd.Enabled = False
            tbbEdit.Enabled = False
            tbbExec.Enabled = False
            tbbCreat.Enabled = False
            tbbClear.Enabled = False
        Else
            menuConn.Enabled = False
            menuDisconn.Enabled = True
            menuUpd.Enabled = False
            menuExec.Enabled = True
            menuEdit.Enabled = True
            menuCreat.Enabled = True
            menuClear.Enabled = True

            tbbExit.Enabled = True
            tbbConn.Enabled = False
            tbbDisconn.Enabled = True
            tbbUpd.Enabled = False
            tbbEdit.Enabled = True
            tbbExec.Enabled = True
            tbbCreat.Enabled = True
            tbbClear.Enabled = True
        End If
    End Sub

    Private Sub menuUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUpd.Click
        On Error GoTo bye
        ' Moving focus off the grid ends the current cell edit, so the value reaches ds before
        ' Update. ds holds the "結果" table from the last SELECT.
        ToolBar1.Focus()
        adapter1.Update(ds, "結果")
        ' Disabled again so a second save waits for the user to re-enter the grid.
        tbbUpd.Enabled = False
        Exit Sub

bye:
        MsgBox("更新できませんでした。", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub FormSqlWithMouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Enter runs the current statement through the same path as the execute command.
            Case Windows.Forms.Keys.Enter
                menuExec_Click(sender, e)
        End Select
    End Sub

    Private Sub menuReadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuReadme.Click
        Dim proc As New System.Diagnostics.Process
        ' The readme name is resolved against the current working directory, not the program's
        ' folder.
        proc.StartInfo.FileName = System.IO.Path.GetFullPath("はじめにお読み下さい.txt")
        proc.Start()
    End Sub

    Private Sub menuDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDoc.Click
        System.Diagnostics.Process.Start("http://sqlhelp.example/doc/sqlwm/SQLWithMouseHelp.html")
    End Sub

    Private Sub menuVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVersion.Click
        Dim vf As New FormVersion
        vf.ShowDialog()
    End Sub
End Class
