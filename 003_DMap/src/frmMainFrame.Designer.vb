Partial Class frmMainFrame
    Inherits System.Windows.Forms.Form

    'Form이 디스포즈될 때 디스포즈 코드를 정리하기 위해 Dispose()를 재정의합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
  Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuOption As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuZoomRect As System.Windows.Forms.MenuItem
  Friend WithEvents tbZoomRect As System.Windows.Forms.ToolBarButton
  Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
  Friend WithEvents sbMain As System.Windows.Forms.StatusBar
  Friend WithEvents sbPanelLocation As System.Windows.Forms.StatusBarPanel
  Friend WithEvents mnuSymColor As System.Windows.Forms.MenuItem
  Friend WithEvents tmSave As System.Windows.Forms.Timer
  Friend WithEvents mnuOpenImage As System.Windows.Forms.MenuItem
  Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbRunTrans As System.Windows.Forms.ToolBarButton
  Friend WithEvents mnuAllMapSave As System.Windows.Forms.MenuItem
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
  Friend WithEvents mnuViewMount As System.Windows.Forms.MenuItem
  Friend WithEvents mnuView As System.Windows.Forms.MenuItem
  Friend WithEvents mnuPan As System.Windows.Forms.MenuItem
  Friend WithEvents mnuZoomOut As System.Windows.Forms.MenuItem
  Friend WithEvents mnuZoomIn As System.Windows.Forms.MenuItem
  Friend WithEvents mnuSelectTool As System.Windows.Forms.MenuItem
  Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
  Friend WithEvents tbSaveImage As System.Windows.Forms.ToolBarButton
  Friend WithEvents mnuSaveImage As System.Windows.Forms.MenuItem
  Friend WithEvents MainToolBar As System.Windows.Forms.ToolBar
  Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
  Friend WithEvents tbSelect As System.Windows.Forms.ToolBarButton
  Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
  Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
  Friend WithEvents tbPan As System.Windows.Forms.ToolBarButton
  Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
  Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
  Friend WithEvents mnuRunSoundProcess As System.Windows.Forms.MenuItem
  Friend WithEvents tbNew As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbZoomOut As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbZoomIn As System.Windows.Forms.ToolBarButton
  '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
  '수정하려면 Windows Form 디자이너를 사용하십시오.  
  '코드 편집기를 사용하여 수정하지 마십시오.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainFrame))
    Me.MainToolBar = New System.Windows.Forms.ToolBar
    Me.tbNew = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
    Me.tbOpen = New System.Windows.Forms.ToolBarButton
    Me.tbSave = New System.Windows.Forms.ToolBarButton
    Me.tbSaveImage = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
    Me.tbSelect = New System.Windows.Forms.ToolBarButton
    Me.tbZoomIn = New System.Windows.Forms.ToolBarButton
    Me.tbZoomOut = New System.Windows.Forms.ToolBarButton
    Me.tbPan = New System.Windows.Forms.ToolBarButton
    Me.tbZoomRect = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
    Me.tbRunTrans = New System.Windows.Forms.ToolBarButton
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.MainMenu = New System.Windows.Forms.MainMenu
    Me.mnuFile = New System.Windows.Forms.MenuItem
    Me.mnuNew = New System.Windows.Forms.MenuItem
    Me.mnuOpen = New System.Windows.Forms.MenuItem
    Me.mnuSave = New System.Windows.Forms.MenuItem
    Me.mnuSaveAs = New System.Windows.Forms.MenuItem
    Me.MenuItem2 = New System.Windows.Forms.MenuItem
    Me.mnuOpenImage = New System.Windows.Forms.MenuItem
    Me.mnuSaveImage = New System.Windows.Forms.MenuItem
    Me.mnuAllMapSave = New System.Windows.Forms.MenuItem
    Me.MenuItem3 = New System.Windows.Forms.MenuItem
    Me.mnuExit = New System.Windows.Forms.MenuItem
    Me.mnuTools = New System.Windows.Forms.MenuItem
    Me.mnuSelectTool = New System.Windows.Forms.MenuItem
    Me.mnuZoomIn = New System.Windows.Forms.MenuItem
    Me.mnuZoomOut = New System.Windows.Forms.MenuItem
    Me.mnuPan = New System.Windows.Forms.MenuItem
    Me.mnuZoomRect = New System.Windows.Forms.MenuItem
    Me.MenuItem4 = New System.Windows.Forms.MenuItem
    Me.mnuRunSoundProcess = New System.Windows.Forms.MenuItem
    Me.MenuItem6 = New System.Windows.Forms.MenuItem
    Me.mnuOption = New System.Windows.Forms.MenuItem
    Me.mnuView = New System.Windows.Forms.MenuItem
    Me.mnuViewMount = New System.Windows.Forms.MenuItem
    Me.mnuSymColor = New System.Windows.Forms.MenuItem
    Me.MenuItem1 = New System.Windows.Forms.MenuItem
    Me.tmSave = New System.Windows.Forms.Timer(Me.components)
    Me.sbMain = New System.Windows.Forms.StatusBar
    Me.sbPanelLocation = New System.Windows.Forms.StatusBarPanel
    CType(Me.sbPanelLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MainToolBar
    '
    Me.MainToolBar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.MainToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbNew, Me.ToolBarButton1, Me.tbOpen, Me.tbSave, Me.tbSaveImage, Me.ToolBarButton2, Me.tbSelect, Me.tbZoomIn, Me.tbZoomOut, Me.tbPan, Me.tbZoomRect, Me.ToolBarButton3, Me.tbRunTrans})
    Me.MainToolBar.DropDownArrows = True
    Me.MainToolBar.ImageList = Me.ImageList1
    Me.MainToolBar.Location = New System.Drawing.Point(0, 0)
    Me.MainToolBar.Name = "MainToolBar"
    Me.MainToolBar.ShowToolTips = True
    Me.MainToolBar.Size = New System.Drawing.Size(664, 58)
    Me.MainToolBar.TabIndex = 1
    '
    'tbNew
    '
    Me.tbNew.ImageIndex = 0
    Me.tbNew.Text = "새 문서"
    Me.tbNew.ToolTipText = "새 지도파일을 작성합니다."
    '
    'ToolBarButton1
    '
    Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'tbOpen
    '
    Me.tbOpen.ImageIndex = 1
    Me.tbOpen.Text = "문서열기"
    Me.tbOpen.ToolTipText = "지도파일을 불러옵니다."
    '
    'tbSave
    '
    Me.tbSave.ImageIndex = 2
    Me.tbSave.Text = "문서보관"
    Me.tbSave.ToolTipText = "편집중의 지도파일을 저장합니다."
    '
    'tbSaveImage
    '
    Me.tbSaveImage.ImageIndex = 7
    Me.tbSaveImage.Text = "이미지저장"
    Me.tbSaveImage.ToolTipText = "편집상태의 지도이미지를 저장합니다."
    '
    'ToolBarButton2
    '
    Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'tbSelect
    '
    Me.tbSelect.ImageIndex = 3
    Me.tbSelect.Pushed = True
    Me.tbSelect.Text = "선택"
    Me.tbSelect.ToolTipText = "시, 군 단위로 선택합니다."
    '
    'tbZoomIn
    '
    Me.tbZoomIn.ImageIndex = 4
    Me.tbZoomIn.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
    Me.tbZoomIn.Text = "확대"
    Me.tbZoomIn.ToolTipText = "지도를 확대하여 보실수 있습니다."
    '
    'tbZoomOut
    '
    Me.tbZoomOut.ImageIndex = 5
    Me.tbZoomOut.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
    Me.tbZoomOut.Text = "축소"
    Me.tbZoomOut.ToolTipText = "지도를 축소하여 보실수 있습니다."
    '
    'tbPan
    '
    Me.tbPan.ImageIndex = 6
    Me.tbPan.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
    Me.tbPan.Text = "이동"
    Me.tbPan.ToolTipText = "지도를 자유로 이동할수 있습니다."
    '
    'tbZoomRect
    '
    Me.tbZoomRect.ImageIndex = 8
    Me.tbZoomRect.Text = "영역확대"
    Me.tbZoomRect.ToolTipText = "원하는 영역만을 보실수 있습니다."
    '
    'ToolBarButton3
    '
    Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'tbRunTrans
    '
    Me.tbRunTrans.ImageIndex = 9
    Me.tbRunTrans.Text = "편집프로그램"
    Me.tbRunTrans.ToolTipText = "메아리편집프로그램을 실행합니다."
    '
    'ImageList1
    '
    Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    '
    'MainMenu
    '
    Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTools, Me.mnuView, Me.MenuItem1})
    '
    'mnuFile
    '
    Me.mnuFile.Index = 0
    Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.MenuItem2, Me.mnuOpenImage, Me.mnuSaveImage, Me.mnuAllMapSave, Me.MenuItem3, Me.mnuExit})
    Me.mnuFile.Text = "파일"
    '
    'mnuNew
    '
    Me.mnuNew.Index = 0
    Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
    Me.mnuNew.Text = "새 문서"
    '
    'mnuOpen
    '
    Me.mnuOpen.Index = 1
    Me.mnuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
    Me.mnuOpen.Text = "불러오기..."
    '
    'mnuSave
    '
    Me.mnuSave.Index = 2
    Me.mnuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
    Me.mnuSave.Text = "저장"
    '
    'mnuSaveAs
    '
    Me.mnuSaveAs.Index = 3
    Me.mnuSaveAs.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
    Me.mnuSaveAs.Text = "다른 이름으로 저장..."
    '
    'MenuItem2
    '
    Me.MenuItem2.Index = 4
    Me.MenuItem2.Text = "-"
    '
    'mnuOpenImage
    '
    Me.mnuOpenImage.Index = 5
    Me.mnuOpenImage.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftO
    Me.mnuOpenImage.Text = "지도이미지 불러오기"
    '
    'mnuSaveImage
    '
    Me.mnuSaveImage.Index = 6
    Me.mnuSaveImage.Shortcut = System.Windows.Forms.Shortcut.CtrlB
    Me.mnuSaveImage.Text = "지도이미지 저장..."
    '
    'mnuAllMapSave
    '
    Me.mnuAllMapSave.Index = 7
    Me.mnuAllMapSave.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftB
    Me.mnuAllMapSave.Text = "전체 지도이미지 저장..."
    '
    'MenuItem3
    '
    Me.MenuItem3.Index = 8
    Me.MenuItem3.Text = "-"
    '
    'mnuExit
    '
    Me.mnuExit.Index = 9
    Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.CtrlX
    Me.mnuExit.Text = "끝내기"
    '
    'mnuTools
    '
    Me.mnuTools.Index = 1
    Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectTool, Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuPan, Me.mnuZoomRect, Me.MenuItem4, Me.mnuRunSoundProcess, Me.MenuItem6, Me.mnuOption})
    Me.mnuTools.Text = "도구"
    '
    'mnuSelectTool
    '
    Me.mnuSelectTool.Index = 0
    Me.mnuSelectTool.Text = "선택"
    '
    'mnuZoomIn
    '
    Me.mnuZoomIn.Index = 1
    Me.mnuZoomIn.Text = "지도확대    Shift + Left Click"
    '
    'mnuZoomOut
    '
    Me.mnuZoomOut.Index = 2
    Me.mnuZoomOut.Text = "지도축소    Shift + Right Click"
    '
    'mnuPan
    '
    Me.mnuPan.Index = 3
    Me.mnuPan.Text = "지도이동    Ctrl + Drag"
    '
    'mnuZoomRect
    '
    Me.mnuZoomRect.Index = 4
    Me.mnuZoomRect.Text = "선택영역확대"
    '
    'MenuItem4
    '
    Me.MenuItem4.Index = 5
    Me.MenuItem4.Text = "-"
    '
    'mnuRunSoundProcess
    '
    Me.mnuRunSoundProcess.Index = 6
    Me.mnuRunSoundProcess.Text = "메아리 편집기 실행"
    '
    'MenuItem6
    '
    Me.MenuItem6.Index = 7
    Me.MenuItem6.Text = "-"
    '
    'mnuOption
    '
    Me.mnuOption.Index = 8
    Me.mnuOption.Shortcut = System.Windows.Forms.Shortcut.CtrlT
    Me.mnuOption.Text = "옵션..."
    '
    'mnuView
    '
    Me.mnuView.Index = 2
    Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewMount, Me.mnuSymColor})
    Me.mnuView.Text = "표시"
    '
    'mnuViewMount
    '
    Me.mnuViewMount.Checked = True
    Me.mnuViewMount.Index = 0
    Me.mnuViewMount.Shortcut = System.Windows.Forms.Shortcut.CtrlM
    Me.mnuViewMount.Text = "지형표시"
    '
    'mnuSymColor
    '
    Me.mnuSymColor.Checked = True
    Me.mnuSymColor.Index = 1
    Me.mnuSymColor.Shortcut = System.Windows.Forms.Shortcut.CtrlY
    Me.mnuSymColor.Text = "지명표시"
    '
    'MenuItem1
    '
    Me.MenuItem1.Index = 3
    Me.MenuItem1.MdiList = True
    Me.MenuItem1.Text = "창"
    '
    'tmSave
    '
    Me.tmSave.Enabled = True
    Me.tmSave.Interval = 300000
    '
    'sbMain
    '
    Me.sbMain.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.sbMain.Location = New System.Drawing.Point(0, 518)
    Me.sbMain.Name = "sbMain"
    Me.sbMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbPanelLocation})
    Me.sbMain.ShowPanels = True
    Me.sbMain.Size = New System.Drawing.Size(664, 16)
    Me.sbMain.TabIndex = 3
    '
    'sbPanelLocation
    '
    Me.sbPanelLocation.Width = 400
    '
    'frmMainFrame
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(664, 534)
    Me.Controls.Add(Me.sbMain)
    Me.Controls.Add(Me.MainToolBar)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.IsMdiContainer = True
    Me.Menu = Me.MainMenu
    Me.Name = "frmMainFrame"
    Me.Text = "메아리지도"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.sbPanelLocation, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
