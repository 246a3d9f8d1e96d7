Partial Class FormSqlWithMouse
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' アプリケーション区画が存在する場合は VB6 ADO コントロールを非結合にする
            VB6_RemoveADODataBinding()
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    '必要である Windows フォーム デザイナによって要求されます。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタは使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormSqlWithMouse))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSum = New System.Windows.Forms.CheckBox
        Me.chkDesc = New System.Windows.Forms.CheckBox
        Me.Command16 = New System.Windows.Forms.Button
        Me._lstKoumoku_2 = New System.Windows.Forms.ListBox
        Me._cmbTable_2 = New System.Windows.Forms.ComboBox
        Me._lstType_2 = New System.Windows.Forms.ListBox
        Me._lstType_1 = New System.Windows.Forms.ListBox
        Me._lstType_0 = New System.Windows.Forms.ListBox
        Me.cmbTimeOut = New System.Windows.Forms.ComboBox
        Me.Command15 = New System.Windows.Forms.Button
        Me.Command14 = New System.Windows.Forms.Button
        Me.Command13 = New System.Windows.Forms.Button
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.Command10 = New System.Windows.Forms.Button
        Me.Command9 = New System.Windows.Forms.Button
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.Command6 = New System.Windows.Forms.Button
        Me.cmbFF = New System.Windows.Forms.ComboBox
        Me.lstOrder = New System.Windows.Forms.ListBox
        Me.lstGroup = New System.Windows.Forms.ListBox
        Me._cmbTable_1 = New System.Windows.Forms.ComboBox
        Me.txtWhere = New System.Windows.Forms.TextBox
        Me.lstFrom = New System.Windows.Forms.ListBox
        Me.lstSelect = New System.Windows.Forms.ListBox
        Me._lstKoumoku_0 = New System.Windows.Forms.ListBox
        Me._cmbTable_0 = New System.Windows.Forms.ComboBox
        Me._lstKoumoku_1 = New System.Windows.Forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbTable = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lstKoumoku = New Microsoft.VisualBasic.Compatibility.VB6.ListBoxArray(Me.components)
        Me.lstType = New Microsoft.VisualBasic.Compatibility.VB6.ListBoxArray(Me.components)
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSql = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.menuFile = New System.Windows.Forms.MenuItem
        Me.menuExit = New System.Windows.Forms.MenuItem
        Me.menuDB = New System.Windows.Forms.MenuItem
        Me.menuConn = New System.Windows.Forms.MenuItem
        Me.menuDisconn = New System.Windows.Forms.MenuItem
        Me.menuUpd = New System.Windows.Forms.MenuItem
        Me.menuSQL = New System.Windows.Forms.MenuItem
        Me.menuExec = New System.Windows.Forms.MenuItem
        Me.menuEdit = New System.Windows.Forms.MenuItem
        Me.menuCreat = New System.Windows.Forms.MenuItem
        Me.menuClear = New System.Windows.Forms.MenuItem
        Me.menuHelp = New System.Windows.Forms.MenuItem
        Me.menuReadme = New System.Windows.Forms.MenuItem
        Me.menuDoc = New System.Windows.Forms.MenuItem
        Me.menuVersion = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbExit = New System.Windows.Forms.ToolBarButton
        Me.tbbConn = New System.Windows.Forms.ToolBarButton
        Me.tbbDisconn = New System.Windows.Forms.ToolBarButton
        Me.Sep1 = New System.Windows.Forms.ToolBarButton
        Me.tbbUpd = New System.Windows.Forms.ToolBarButton
        Me.Sep2 = New System.Windows.Forms.ToolBarButton
        Me.tbbEdit = New System.Windows.Forms.ToolBarButton
        Me.tbbExec = New System.Windows.Forms.ToolBarButton
        Me.tbbCreat = New System.Windows.Forms.ToolBarButton
        Me.tbbClear = New System.Windows.Forms.ToolBarButton
        Me.Sep3 = New System.Windows.Forms.ToolBarButton
        Me.tbbHelp = New System.Windows.Forms.ToolBarButton
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstKoumoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSum
        '
        Me.chkSum.BackColor = System.Drawing.SystemColors.Control
        Me.chkSum.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSum.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSum.Location = New System.Drawing.Point(128, 48)
        Me.chkSum.Name = "chkSum"
        Me.chkSum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSum.Size = New System.Drawing.Size(57, 17)
        Me.chkSum.TabIndex = 44
        Me.chkSum.Text = "SUM"
        '
        'chkDesc
        '
        Me.chkDesc.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDesc.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesc.Location = New System.Drawing.Point(312, 285)
        Me.chkDesc.Name = "chkDesc"
        Me.chkDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDesc.Size = New System.Drawing.Size(57, 17)
        Me.chkDesc.TabIndex = 43
        Me.chkDesc.Text = "DESC"
        '
        'Command16
        '
        Me.Command16.BackColor = System.Drawing.SystemColors.Control
        Me.Command16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command16.Location = New System.Drawing.Point(384, 384)
        Me.Command16.Name = "Command16"
        Me.Command16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command16.Size = New System.Drawing.Size(40, 25)
        Me.Command16.TabIndex = 42
        Me.Command16.TabStop = False
        Me.Command16.Text = "NOT"
        '
        '_lstKoumoku_2
        '
        Me._lstKoumoku_2.BackColor = System.Drawing.SystemColors.Window
        Me._lstKoumoku_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstKoumoku_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstKoumoku.SetIndex(Me._lstKoumoku_2, CType(2, Short))
        Me._lstKoumoku_2.ItemHeight = 12
        Me._lstKoumoku_2.Location = New System.Drawing.Point(784, 96)
        Me._lstKoumoku_2.Name = "_lstKoumoku_2"
        Me._lstKoumoku_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstKoumoku_2.Size = New System.Drawing.Size(154, 316)
        Me._lstKoumoku_2.TabIndex = 40
        Me._lstKoumoku_2.TabStop = False
        '
        '_cmbTable_2
        '
        Me._cmbTable_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTable_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTable_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTable_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTable.SetIndex(Me._cmbTable_2, CType(2, Short))
        Me._cmbTable_2.Location = New System.Drawing.Point(784, 64)
        Me._cmbTable_2.Name = "_cmbTable_2"
        Me._cmbTable_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTable_2.Size = New System.Drawing.Size(160, 20)
        Me._cmbTable_2.TabIndex = 39
        Me._cmbTable_2.TabStop = False
        '
        '_lstType_2
        '
        Me._lstType_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lstType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstType_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lstType_2.ForeColor = System.Drawing.Color.White
        Me.lstType.SetIndex(Me._lstType_2, CType(2, Short))
        Me._lstType_2.ItemHeight = 12
        Me._lstType_2.Location = New System.Drawing.Point(784, 96)
        Me._lstType_2.Name = "_lstType_2"
        Me._lstType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstType_2.Size = New System.Drawing.Size(97, 316)
        Me._lstType_2.TabIndex = 38
        Me._lstType_2.TabStop = False
        '
        '_lstType_1
        '
        Me._lstType_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lstType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstType_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lstType_1.ForeColor = System.Drawing.Color.White
        Me.lstType.SetIndex(Me._lstType_1, CType(1, Short))
        Me._lstType_1.ItemHeight = 12
        Me._lstType_1.Location = New System.Drawing.Point(608, 96)
        Me._lstType_1.Name = "_lstType_1"
        Me._lstType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstType_1.Size = New System.Drawing.Size(97, 316)
        Me._lstType_1.TabIndex = 37
        Me._lstType_1.TabStop = False
        '
        '_lstType_0
        '
        Me._lstType_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lstType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstType_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lstType_0.ForeColor = System.Drawing.Color.White
        Me.lstType.SetIndex(Me._lstType_0, CType(0, Short))
        Me._lstType_0.ItemHeight = 12
        Me._lstType_0.Location = New System.Drawing.Point(432, 96)
        Me._lstType_0.Name = "_lstType_0"
        Me._lstType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstType_0.Size = New System.Drawing.Size(97, 316)
        Me._lstType_0.TabIndex = 36
        Me._lstType_0.TabStop = False
        '
        'cmbTimeOut
        '
        Me.cmbTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTimeOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTimeOut.Location = New System.Drawing.Point(304, 384)
        Me.cmbTimeOut.Name = "cmbTimeOut"
        Me.cmbTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTimeOut.Size = New System.Drawing.Size(73, 20)
        Me.cmbTimeOut.TabIndex = 34
        Me.cmbTimeOut.TabStop = False
        '
        'Command15
        '
        Me.Command15.BackColor = System.Drawing.SystemColors.Control
        Me.Command15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command15.Location = New System.Drawing.Point(384, 288)
        Me.Command15.Name = "Command15"
        Me.Command15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command15.Size = New System.Drawing.Size(40, 25)
        Me.Command15.TabIndex = 33
        Me.Command15.TabStop = False
        Me.Command15.Text = ">"
        '
        'Command14
        '
        Me.Command14.BackColor = System.Drawing.SystemColors.Control
        Me.Command14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command14.Location = New System.Drawing.Point(384, 256)
        Me.Command14.Name = "Command14"
        Me.Command14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command14.Size = New System.Drawing.Size(40, 25)
        Me.Command14.TabIndex = 32
        Me.Command14.TabStop = False
        Me.Command14.Text = "<"
        '
        'Command13
        '
        Me.Command13.BackColor = System.Drawing.SystemColors.Control
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command13.Location = New System.Drawing.Point(384, 352)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(40, 25)
        Me.Command13.TabIndex = 31
        Me.Command13.TabStop = False
        Me.Command13.Text = "OR"
        '
        'Command12
        '
        Me.Command12.BackColor = System.Drawing.SystemColors.Control
        Me.Command12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command12.Location = New System.Drawing.Point(384, 320)
        Me.Command12.Name = "Command12"
        Me.Command12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command12.Size = New System.Drawing.Size(40, 25)
        Me.Command12.TabIndex = 30
        Me.Command12.TabStop = False
        Me.Command12.Text = "AND"
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(384, 224)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(40, 25)
        Me.Command11.TabIndex = 29
        Me.Command11.TabStop = False
        Me.Command11.Text = ")"
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(384, 192)
        Me.Command10.Name = "Command10"
        Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command10.Size = New System.Drawing.Size(40, 25)
        Me.Command10.TabIndex = 28
        Me.Command10.TabStop = False
        Me.Command10.Text = "("
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(384, 160)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(40, 25)
        Me.Command9.TabIndex = 27
        Me.Command9.TabStop = False
        Me.Command9.Text = "’"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(384, 128)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(40, 25)
        Me.Command8.TabIndex = 26
        Me.Command8.TabStop = False
        Me.Command8.Text = "IN"
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(384, 96)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(40, 25)
        Me.Command7.TabIndex = 25
        Me.Command7.TabStop = False
        Me.Command7.Text = "LIKE"
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(384, 64)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(40, 25)
        Me.Command6.TabIndex = 24
        Me.Command6.TabStop = False
        Me.Command6.Text = "="
        '
        'cmbFF
        '
        Me.cmbFF.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFF.Location = New System.Drawing.Point(304, 352)
        Me.cmbFF.Name = "cmbFF"
        Me.cmbFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFF.Size = New System.Drawing.Size(73, 20)
        Me.cmbFF.TabIndex = 23
        Me.cmbFF.TabStop = False
        '
        'lstOrder
        '
        Me.lstOrder.BackColor = System.Drawing.Color.White
        Me.lstOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstOrder.ItemHeight = 12
        Me.lstOrder.Location = New System.Drawing.Point(208, 304)
        Me.lstOrder.Name = "lstOrder"
        Me.lstOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOrder.Size = New System.Drawing.Size(161, 40)
        Me.lstOrder.TabIndex = 15
        '
        'lstGroup
        '
        Me.lstGroup.BackColor = System.Drawing.Color.White
        Me.lstGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstGroup.ItemHeight = 12
        Me.lstGroup.Location = New System.Drawing.Point(208, 232)
        Me.lstGroup.Name = "lstGroup"
        Me.lstGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstGroup.Size = New System.Drawing.Size(161, 40)
        Me.lstGroup.TabIndex = 13
        '
        '_cmbTable_1
        '
        Me._cmbTable_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTable_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTable_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTable_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTable.SetIndex(Me._cmbTable_1, CType(1, Short))
        Me._cmbTable_1.Location = New System.Drawing.Point(608, 64)
        Me._cmbTable_1.Name = "_cmbTable_1"
        Me._cmbTable_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTable_1.Size = New System.Drawing.Size(160, 20)
        Me._cmbTable_1.TabIndex = 11
        Me._cmbTable_1.TabStop = False
        '
        'txtWhere
        '
        Me.txtWhere.AcceptsReturn = True
        Me.txtWhere.AutoSize = False
        Me.txtWhere.BackColor = System.Drawing.SystemColors.Window
        Me.txtWhere.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWhere.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWhere.Location = New System.Drawing.Point(208, 64)
        Me.txtWhere.MaxLength = 0
        Me.txtWhere.Multiline = True
        Me.txtWhere.Name = "txtWhere"
        Me.txtWhere.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWhere.Size = New System.Drawing.Size(161, 144)
        Me.txtWhere.TabIndex = 9
        Me.txtWhere.Text = ""
        '
        'lstFrom
        '
        Me.lstFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFrom.Enabled = False
        Me.lstFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFrom.ItemHeight = 12
        Me.lstFrom.Location = New System.Drawing.Point(24, 368)
        Me.lstFrom.Name = "lstFrom"
        Me.lstFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFrom.Size = New System.Drawing.Size(161, 40)
        Me.lstFrom.TabIndex = 5
        Me.lstFrom.TabStop = False
        '
        'lstSelect
        '
        Me.lstSelect.BackColor = System.Drawing.SystemColors.Window
        Me.lstSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSelect.ItemHeight = 12
        Me.lstSelect.Location = New System.Drawing.Point(24, 64)
        Me.lstSelect.Name = "lstSelect"
        Me.lstSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSelect.Size = New System.Drawing.Size(161, 280)
        Me.lstSelect.TabIndex = 3
        '
        '_lstKoumoku_0
        '
        Me._lstKoumoku_0.BackColor = System.Drawing.SystemColors.Window
        Me._lstKoumoku_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstKoumoku_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstKoumoku.SetIndex(Me._lstKoumoku_0, CType(0, Short))
        Me._lstKoumoku_0.ItemHeight = 12
        Me._lstKoumoku_0.Location = New System.Drawing.Point(432, 96)
        Me._lstKoumoku_0.Name = "_lstKoumoku_0"
        Me._lstKoumoku_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstKoumoku_0.Size = New System.Drawing.Size(154, 316)
        Me._lstKoumoku_0.TabIndex = 2
        Me._lstKoumoku_0.TabStop = False
        '
        '_cmbTable_0
        '
        Me._cmbTable_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTable_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTable_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTable_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTable.SetIndex(Me._cmbTable_0, CType(0, Short))
        Me._cmbTable_0.Location = New System.Drawing.Point(432, 64)
        Me._cmbTable_0.Name = "_cmbTable_0"
        Me._cmbTable_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTable_0.Size = New System.Drawing.Size(160, 20)
        Me._cmbTable_0.TabIndex = 1
        Me._cmbTable_0.TabStop = False
        '
        '_lstKoumoku_1
        '
        Me._lstKoumoku_1.BackColor = System.Drawing.SystemColors.Window
        Me._lstKoumoku_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstKoumoku_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstKoumoku.SetIndex(Me._lstKoumoku_1, CType(1, Short))
        Me._lstKoumoku_1.ItemHeight = 12
        Me._lstKoumoku_1.Location = New System.Drawing.Point(608, 96)
        Me._lstKoumoku_1.Name = "_lstKoumoku_1"
        Me._lstKoumoku_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstKoumoku_1.Size = New System.Drawing.Size(154, 316)
        Me._lstKoumoku_1.TabIndex = 10
        Me._lstKoumoku_1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(784, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "テーブル c："
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(208, 384)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 17)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "TIME OUT"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(208, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "LIMIT (行数)"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(8, 420)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(952, 2)
        Me.Line1.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(208, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "ORDER BY"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(208, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "GROUP BY"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(608, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(81, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "テーブル b："
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(208, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "WHERE"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(432, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "テーブル ａ："
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 352)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "FROM"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "SELECT"
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGrid1.CaptionForeColor = System.Drawing.SystemColors.ControlLight
        Me.DataGrid1.CaptionText = "検索結果"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(24, 456)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(920, 208)
        Me.DataGrid1.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 432)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "実行されるSQL文："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtSql
        '
        Me.txtSql.BackColor = System.Drawing.Color.White
        Me.txtSql.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSql.Location = New System.Drawing.Point(120, 432)
        Me.txtSql.Name = "txtSql"
        Me.txtSql.Size = New System.Drawing.Size(824, 19)
        Me.txtSql.TabIndex = 50
        Me.txtSql.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFile, Me.menuDB, Me.menuSQL, Me.menuHelp})
        '
        'menuFile
        '
        Me.menuFile.Index = 0
        Me.menuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuExit})
        Me.menuFile.Text = "ファイル(&F)"
        '
        'menuExit
        '
        Me.menuExit.Index = 0
        Me.menuExit.Text = "終了(&X)"
        '
        'menuDB
        '
        Me.menuDB.Index = 1
        Me.menuDB.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuConn, Me.menuDisconn, Me.menuUpd})
        Me.menuDB.Text = "データベース(&D)"
        '
        'menuConn
        '
        Me.menuConn.Index = 0
        Me.menuConn.Text = "接続(&C)..."
        '
        'menuDisconn
        '
        Me.menuDisconn.Index = 1
        Me.menuDisconn.Text = "切断(&D)"
        '
        'menuUpd
        '
        Me.menuUpd.Index = 2
        Me.menuUpd.Text = "更新(&U)"
        '
        'menuSQL
        '
        Me.menuSQL.Index = 2
        Me.menuSQL.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuExec, Me.menuEdit, Me.menuCreat, Me.menuClear})
        Me.menuSQL.Text = "SQL(&S)"
        '
        'menuExec
        '
        Me.menuExec.Index = 0
        Me.menuExec.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.menuExec.Text = "実行(&G)         Enter"
        '
        'menuEdit
        '
        Me.menuEdit.Index = 1
        Me.menuEdit.Text = "編集(&E)..."
        '
        'menuCreat
        '
        Me.menuCreat.Index = 2
        Me.menuCreat.Text = "再作成(&R)"
        '
        'menuClear
        '
        Me.menuClear.Index = 3
        Me.menuClear.Text = "クリア(&L)"
        '
        'menuHelp
        '
        Me.menuHelp.Index = 3
        Me.menuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuReadme, Me.menuDoc, Me.menuVersion})
        Me.menuHelp.Text = "ヘルプ(&H)"
        '
        'menuReadme
        '
        Me.menuReadme.Index = 0
        Me.menuReadme.Text = "はじめに(&F)"
        '
        'menuDoc
        '
        Me.menuDoc.Index = 1
        Me.menuDoc.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.menuDoc.Text = "オンラインヘルプ(&O)"
        '
        'menuVersion
        '
        Me.menuVersion.Index = 2
        Me.menuVersion.Text = "バージョン情報(&I)..."
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbExit, Me.tbbConn, Me.tbbDisconn, Me.Sep1, Me.tbbUpd, Me.Sep2, Me.tbbEdit, Me.tbbExec, Me.tbbCreat, Me.tbbClear, Me.Sep3, Me.tbbHelp})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(24, 24)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(966, 38)
        Me.ToolBar1.TabIndex = 51
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 0
        Me.tbbExit.Text = "終了"
        Me.tbbExit.ToolTipText = "終了"
        '
        'tbbConn
        '
        Me.tbbConn.ImageIndex = 1
        Me.tbbConn.Text = "接続"
        Me.tbbConn.ToolTipText = "データベース接続"
        '
        'tbbDisconn
        '
        Me.tbbDisconn.ImageIndex = 2
        Me.tbbDisconn.Text = "切断"
        Me.tbbDisconn.ToolTipText = "データベース切断"
        '
        'Sep1
        '
        Me.Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbUpd
        '
        Me.tbbUpd.ImageIndex = 3
        Me.tbbUpd.Text = "更新"
        Me.tbbUpd.ToolTipText = "データベース更新"
        '
        'Sep2
        '
        Me.Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbEdit
        '
        Me.tbbEdit.ImageIndex = 4
        Me.tbbEdit.Text = "編集"
        Me.tbbEdit.ToolTipText = "SQL文編集"
        '
        'tbbExec
        '
        Me.tbbExec.ImageIndex = 5
        Me.tbbExec.Text = "実行"
        Me.tbbExec.ToolTipText = "SQL文実行"
        '
        'tbbCreat
        '
        Me.tbbCreat.ImageIndex = 6
        Me.tbbCreat.Text = "再作成"
        Me.tbbCreat.ToolTipText = "SQL文再作成"
        '
        'tbbClear
        '
        Me.tbbClear.ImageIndex = 7
        Me.tbbClear.Text = "クリア"
        Me.tbbClear.ToolTipText = "選択条件クリア"
        '
        'Sep3
        '
        Me.Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbHelp
        '
        Me.tbbHelp.ImageIndex = 8
        Me.tbbHelp.Text = "ヘルプ"
        Me.tbbHelp.ToolTipText = "ヘルプ"
        '
        'FormSqlWithMouse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(966, 671)
        Me.Controls.Add(Me.txtSql)
        Me.Controls.Add(Me.txtWhere)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.chkSum)
        Me.Controls.Add(Me.chkDesc)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me._cmbTable_2)
        Me.Controls.Add(Me.cmbTimeOut)
        Me.Controls.Add(Me.Command15)
        Me.Controls.Add(Me.Command14)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Command10)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.cmbFF)
        Me.Controls.Add(Me.lstOrder)
        Me.Controls.Add(Me.lstGroup)
        Me.Controls.Add(Me._cmbTable_1)
        Me.Controls.Add(Me.lstFrom)
        Me.Controls.Add(Me.lstSelect)
        Me.Controls.Add(Me._lstKoumoku_0)
        Me.Controls.Add(Me._cmbTable_0)
        Me.Controls.Add(Me._lstKoumoku_1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me._lstType_0)
        Me.Controls.Add(Me._lstType_1)
        Me.Controls.Add(Me._lstKoumoku_2)
        Me.Controls.Add(Me._lstType_2)
        Me.Controls.Add(Me.ToolBar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "FormSqlWithMouse"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "マウスでSQL"
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstKoumoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkSum As System.Windows.Forms.CheckBox
    Public WithEvents chkDesc As System.Windows.Forms.CheckBox
    Public WithEvents Command16 As System.Windows.Forms.Button
    Public WithEvents _lstKoumoku_2 As System.Windows.Forms.ListBox
    Public WithEvents _cmbTable_2 As System.Windows.Forms.ComboBox
    Public WithEvents _lstType_2 As System.Windows.Forms.ListBox
    Public WithEvents _lstType_1 As System.Windows.Forms.ListBox
    Public WithEvents _lstType_0 As System.Windows.Forms.ListBox
    Public WithEvents cmbTimeOut As System.Windows.Forms.ComboBox
    Public WithEvents Command15 As System.Windows.Forms.Button
    Public WithEvents Command14 As System.Windows.Forms.Button
    Public WithEvents Command13 As System.Windows.Forms.Button
    Public WithEvents Command12 As System.Windows.Forms.Button
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents cmbFF As System.Windows.Forms.ComboBox
    Public WithEvents lstOrder As System.Windows.Forms.ListBox
    Public WithEvents lstGroup As System.Windows.Forms.ListBox
    Public WithEvents _cmbTable_1 As System.Windows.Forms.ComboBox
    Public WithEvents txtWhere As System.Windows.Forms.TextBox
    Public WithEvents lstFrom As System.Windows.Forms.ListBox
    Public WithEvents lstSelect As System.Windows.Forms.ListBox
    Public WithEvents _lstKoumoku_0 As System.Windows.Forms.ListBox
    Public WithEvents _cmbTable_0 As System.Windows.Forms.ComboBox
    Public WithEvents _lstKoumoku_1 As System.Windows.Forms.ListBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmbTable As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lstKoumoku As Microsoft.VisualBasic.Compatibility.VB6.ListBoxArray
    Public WithEvents lstType As Microsoft.VisualBasic.Compatibility.VB6.ListBoxArray
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSql As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents menuFile As System.Windows.Forms.MenuItem
    Friend WithEvents menuExit As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents menuDB As System.Windows.Forms.MenuItem
    Friend WithEvents menuConn As System.Windows.Forms.MenuItem
    Friend WithEvents menuDisconn As System.Windows.Forms.MenuItem
    Friend WithEvents menuSQL As System.Windows.Forms.MenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents menuExec As System.Windows.Forms.MenuItem
    Friend WithEvents menuCreat As System.Windows.Forms.MenuItem
    Friend WithEvents menuClear As System.Windows.Forms.MenuItem
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbConn As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbEdit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExec As System.Windows.Forms.ToolBarButton
    Friend WithEvents Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDisconn As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbUpd As System.Windows.Forms.ToolBarButton
    Friend WithEvents Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents menuUpd As System.Windows.Forms.MenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents menuReadme As System.Windows.Forms.MenuItem
    Friend WithEvents menuDoc As System.Windows.Forms.MenuItem
    Friend WithEvents menuVersion As System.Windows.Forms.MenuItem
    Friend WithEvents Sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbHelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbCreat As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbClear As System.Windows.Forms.ToolBarButton
End Class
