Partial Class frmMainChild
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuDList As System.Windows.Forms.ContextMenu
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tabInfo As System.Windows.Forms.TabControl
    Friend WithEvents tabPageInfo As System.Windows.Forms.TabPage
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents comboAdditionalInfo As System.Windows.Forms.ComboBox
    Friend WithEvents lvDialectInfo As System.Windows.Forms.ListView
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents btnEditInfo As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSWord As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddDialect As System.Windows.Forms.Button
    Friend WithEvents lstDialectList As System.Windows.Forms.ListBox
    Friend WithEvents txtDistrict As System.Windows.Forms.TextBox
    Friend WithEvents tabPageSearch As System.Windows.Forms.TabPage
    Friend WithEvents chDialect As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSymbol As System.Windows.Forms.ColumnHeader
    Friend WithEvents chInfo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents MapControl As MyMoCtrl.MyMoCtrl
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lstFindResultDistrict As System.Windows.Forms.ListBox
    Friend WithEvents btnFindByDistrict As System.Windows.Forms.Button
    Friend WithEvents txtFindDialect As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFindDistrict As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFindByDialect As System.Windows.Forms.Button
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents chFreq As System.Windows.Forms.ColumnHeader

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainChild))
        Me.mnuDList = New System.Windows.Forms.ContextMenu
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabInfo = New System.Windows.Forms.TabControl
        Me.tabPageInfo = New System.Windows.Forms.TabPage
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.comboAdditionalInfo = New System.Windows.Forms.ComboBox
        Me.lvDialectInfo = New System.Windows.Forms.ListView
        Me.chDialect = New System.Windows.Forms.ColumnHeader
        Me.chFreq = New System.Windows.Forms.ColumnHeader
        Me.chSymbol = New System.Windows.Forms.ColumnHeader
        Me.chInfo = New System.Windows.Forms.ColumnHeader
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer
        Me.btnEditInfo = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSWord = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAddDialect = New System.Windows.Forms.Button
        Me.lstDialectList = New System.Windows.Forms.ListBox
        Me.txtDistrict = New System.Windows.Forms.TextBox
        Me.tabPageSearch = New System.Windows.Forms.TabPage
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lstFindResultDistrict = New System.Windows.Forms.ListBox
        Me.btnFindByDistrict = New System.Windows.Forms.Button
        Me.txtFindDialect = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFindDistrict = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnFindByDialect = New System.Windows.Forms.Button
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.MapControl = New MyMoCtrl.MyMoCtrl
        Me.tabInfo.SuspendLayout()
        Me.tabPageInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tabPageSearch.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'tabInfo
        '
        Me.tabInfo.Controls.Add(Me.tabPageInfo)
        Me.tabInfo.Controls.Add(Me.tabPageSearch)
        Me.tabInfo.Dock = System.Windows.Forms.DockStyle.Right
        Me.tabInfo.Font = New System.Drawing.Font("바탕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabInfo.HotTrack = True
        Me.tabInfo.ImageList = Me.ImageList1
        Me.tabInfo.ItemSize = New System.Drawing.Size(84, 30)
        Me.tabInfo.Location = New System.Drawing.Point(336, 0)
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.SelectedIndex = 0
        Me.tabInfo.Size = New System.Drawing.Size(272, 670)
        Me.tabInfo.TabIndex = 3
        '
        'tabPageInfo
        '
        Me.tabPageInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tabPageInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabPageInfo.Controls.Add(Me.HScrollBar1)
        Me.tabPageInfo.Controls.Add(Me.VScrollBar1)
        Me.tabPageInfo.Controls.Add(Me.Panel1)
        Me.tabPageInfo.ImageIndex = 1
        Me.tabPageInfo.Location = New System.Drawing.Point(4, 34)
        Me.tabPageInfo.Name = "tabPageInfo"
        Me.tabPageInfo.Size = New System.Drawing.Size(264, 632)
        Me.tabPageInfo.TabIndex = 0
        Me.tabPageInfo.Text = "정보"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 612)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(244, 16)
        Me.HScrollBar1.TabIndex = 2
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(244, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 628)
        Me.VScrollBar1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.comboAdditionalInfo)
        Me.Panel1.Controls.Add(Me.lvDialectInfo)
        Me.Panel1.Controls.Add(Me.Player)
        Me.Panel1.Controls.Add(Me.btnEditInfo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtSWord)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 584)
        Me.Panel1.TabIndex = 0
        '
        'comboAdditionalInfo
        '
        Me.comboAdditionalInfo.Location = New System.Drawing.Point(10, 208)
        Me.comboAdditionalInfo.Name = "comboAdditionalInfo"
        Me.comboAdditionalInfo.Size = New System.Drawing.Size(216, 24)
        Me.comboAdditionalInfo.TabIndex = 23
        '
        'lvDialectInfo
        '
        Me.lvDialectInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lvDialectInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDialect, Me.chFreq, Me.chSymbol, Me.chInfo})
        Me.lvDialectInfo.Font = New System.Drawing.Font("Test", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDialectInfo.FullRowSelect = True
        Me.lvDialectInfo.HideSelection = False
        Me.lvDialectInfo.Location = New System.Drawing.Point(11, 64)
        Me.lvDialectInfo.MultiSelect = False
        Me.lvDialectInfo.Name = "lvDialectInfo"
        Me.lvDialectInfo.Size = New System.Drawing.Size(216, 136)
        Me.lvDialectInfo.TabIndex = 21
        Me.lvDialectInfo.View = System.Windows.Forms.View.Details
        '
        'chDialect
        '
        Me.chDialect.Text = "방언"
        Me.chDialect.Width = 90
        '
        'chFreq
        '
        Me.chFreq.Text = "빈도"
        Me.chFreq.Width = 50
        '
        'chSymbol
        '
        Me.chSymbol.Text = "상징부호"
        Me.chSymbol.Width = 40
        '
        'chInfo
        '
        Me.chInfo.Text = "추가"
        '
        'Player
        '
        Me.Player.ContainingControl = Me
        Me.Player.Enabled = True
        Me.Player.Location = New System.Drawing.Point(11, 232)
        Me.Player.Name = "Player"
        Me.Player.OcxState = CType(resources.GetObject("Player.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Player.Size = New System.Drawing.Size(216, 176)
        Me.Player.TabIndex = 20
        '
        'btnEditInfo
        '
        Me.btnEditInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditInfo.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnEditInfo.Location = New System.Drawing.Point(75, 40)
        Me.btnEditInfo.Name = "btnEditInfo"
        Me.btnEditInfo.Size = New System.Drawing.Size(152, 24)
        Me.btnEditInfo.TabIndex = 19
        Me.btnEditInfo.Text = "방언정보편집"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "방언"
        '
        'txtSWord
        '
        Me.txtSWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSWord.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSWord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSWord.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSWord.Location = New System.Drawing.Point(75, 8)
        Me.txtSWord.Name = "txtSWord"
        Me.txtSWord.Size = New System.Drawing.Size(152, 26)
        Me.txtSWord.TabIndex = 17
        Me.txtSWord.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "표준어"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.btnAddDialect)
        Me.GroupBox1.Controls.Add(Me.lstDialectList)
        Me.GroupBox1.Controls.Add(Me.txtDistrict)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 416)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 152)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "지역 정보"
        '
        'btnAddDialect
        '
        Me.btnAddDialect.ContextMenu = Me.mnuDList
        Me.btnAddDialect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddDialect.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAddDialect.Location = New System.Drawing.Point(168, 56)
        Me.btnAddDialect.Name = "btnAddDialect"
        Me.btnAddDialect.Size = New System.Drawing.Size(40, 84)
        Me.btnAddDialect.TabIndex = 15
        Me.btnAddDialect.Text = "지역방언추가"
        '
        'lstDialectList
        '
        Me.lstDialectList.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstDialectList.ItemHeight = 16
        Me.lstDialectList.Location = New System.Drawing.Point(8, 56)
        Me.lstDialectList.Name = "lstDialectList"
        Me.lstDialectList.Size = New System.Drawing.Size(160, 84)
        Me.lstDialectList.TabIndex = 14
        '
        'txtDistrict
        '
        Me.txtDistrict.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtDistrict.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDistrict.Location = New System.Drawing.Point(8, 24)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.ReadOnly = True
        Me.txtDistrict.Size = New System.Drawing.Size(200, 26)
        Me.txtDistrict.TabIndex = 13
        Me.txtDistrict.Text = ""
        '
        'tabPageSearch
        '
        Me.tabPageSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tabPageSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabPageSearch.Controls.Add(Me.HScrollBar2)
        Me.tabPageSearch.Controls.Add(Me.VScrollBar2)
        Me.tabPageSearch.Controls.Add(Me.Panel2)
        Me.tabPageSearch.ImageIndex = 0
        Me.tabPageSearch.Location = New System.Drawing.Point(4, 34)
        Me.tabPageSearch.Name = "tabPageSearch"
        Me.tabPageSearch.Size = New System.Drawing.Size(264, 600)
        Me.tabPageSearch.TabIndex = 1
        Me.tabPageSearch.Text = "검색"
        Me.tabPageSearch.Visible = False
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar2.Location = New System.Drawing.Point(0, 579)
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(244, 17)
        Me.HScrollBar2.TabIndex = 14
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar2.Location = New System.Drawing.Point(244, 0)
        Me.VScrollBar2.Name = "VScrollBar2"
        Me.VScrollBar2.Size = New System.Drawing.Size(16, 596)
        Me.VScrollBar2.TabIndex = 13
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lstFindResultDistrict)
        Me.Panel2.Controls.Add(Me.btnFindByDistrict)
        Me.Panel2.Controls.Add(Me.txtFindDialect)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtFindDistrict)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.btnFindByDialect)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 344)
        Me.Panel2.TabIndex = 12
        '
        'lstFindResultDistrict
        '
        Me.lstFindResultDistrict.ItemHeight = 16
        Me.lstFindResultDistrict.Location = New System.Drawing.Point(8, 190)
        Me.lstFindResultDistrict.Name = "lstFindResultDistrict"
        Me.lstFindResultDistrict.Size = New System.Drawing.Size(224, 132)
        Me.lstFindResultDistrict.Sorted = True
        Me.lstFindResultDistrict.TabIndex = 14
        '
        'btnFindByDistrict
        '
        Me.btnFindByDistrict.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFindByDistrict.Location = New System.Drawing.Point(72, 54)
        Me.btnFindByDistrict.Name = "btnFindByDistrict"
        Me.btnFindByDistrict.Size = New System.Drawing.Size(120, 32)
        Me.btnFindByDistrict.TabIndex = 13
        Me.btnFindByDistrict.Text = "검   색"
        '
        'txtFindDialect
        '
        Me.txtFindDialect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFindDialect.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtFindDialect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFindDialect.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtFindDialect.Location = New System.Drawing.Point(72, 110)
        Me.txtFindDialect.Name = "txtFindDialect"
        Me.txtFindDialect.Size = New System.Drawing.Size(152, 26)
        Me.txtFindDialect.TabIndex = 11
        Me.txtFindDialect.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "방언"
        '
        'txtFindDistrict
        '
        Me.txtFindDistrict.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFindDistrict.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtFindDistrict.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFindDistrict.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtFindDistrict.Location = New System.Drawing.Point(72, 22)
        Me.txtFindDistrict.Name = "txtFindDistrict"
        Me.txtFindDistrict.Size = New System.Drawing.Size(152, 26)
        Me.txtFindDistrict.TabIndex = 9
        Me.txtFindDistrict.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "지명"
        '
        'btnFindByDialect
        '
        Me.btnFindByDialect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFindByDialect.Location = New System.Drawing.Point(72, 142)
        Me.btnFindByDialect.Name = "btnFindByDialect"
        Me.btnFindByDialect.Size = New System.Drawing.Size(120, 32)
        Me.btnFindByDialect.TabIndex = 12
        Me.btnFindByDialect.Text = "검   색"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(328, 0)
        Me.Splitter1.MinExtra = 100
        Me.Splitter1.MinSize = 100
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 670)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'MapControl
        '
        Me.MapControl.BackColor = System.Drawing.SystemColors.Control
        Me.MapControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MapControl.Location = New System.Drawing.Point(0, 0)
        Me.MapControl.Name = "MapControl"
        Me.MapControl.Size = New System.Drawing.Size(328, 670)
        Me.MapControl.TabIndex = 5
        Me.MapControl.ToolStatus = 0
        Me.MapControl.ViewDistrictName = True
        Me.MapControl.ZoomFactor = 0
        '
        'frmMainChild
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 670)
        Me.Controls.Add(Me.MapControl)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.tabInfo)
        Me.Name = "frmMainChild"
        Me.Text = "MainChild"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabInfo.ResumeLayout(False)
        Me.tabPageInfo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.tabPageSearch.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
