Partial Class frmOption
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form은 기본 클래스를 재정의합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUseAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents udSaveInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtDBPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSelectPath As System.Windows.Forms.Button
    Friend WithEvents chkUseRandom As System.Windows.Forms.CheckBox
    Friend WithEvents FBrowserDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkUseRandom = New System.Windows.Forms.CheckBox()
        Me.chkUseAutoSave = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.udSaveInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtDBPath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSelectPath = New System.Windows.Forms.Button()
        Me.FBrowserDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.udSaveInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUseRandom
        '
        Me.chkUseRandom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseRandom.Location = New System.Drawing.Point(32, 24)
        Me.chkUseRandom.Name = "chkUseRandom"
        Me.chkUseRandom.Size = New System.Drawing.Size(128, 24)
        Me.chkUseRandom.TabIndex = 0
        Me.chkUseRandom.Text = "임의 상징부호 사용"
        '
        'chkUseAutoSave
        '
        Me.chkUseAutoSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseAutoSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseAutoSave.Location = New System.Drawing.Point(32, 56)
        Me.chkUseAutoSave.Name = "chkUseAutoSave"
        Me.chkUseAutoSave.Size = New System.Drawing.Size(128, 32)
        Me.chkUseAutoSave.TabIndex = 1
        Me.chkUseAutoSave.Text = "자동보관 사용"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(64, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "자동보관시간"
        '
        'udSaveInterval
        '
        Me.udSaveInterval.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udSaveInterval.Location = New System.Drawing.Point(152, 85)
        Me.udSaveInterval.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udSaveInterval.Name = "udSaveInterval"
        Me.udSaveInterval.Size = New System.Drawing.Size(48, 20)
        Me.udSaveInterval.TabIndex = 3
        Me.udSaveInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udSaveInterval.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(200, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "분 간격"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(248, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "취소"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(104, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "설정"
        '
        'txtDBPath
        '
        Me.txtDBPath.Location = New System.Drawing.Point(152, 128)
        Me.txtDBPath.Name = "txtDBPath"
        Me.txtDBPath.Size = New System.Drawing.Size(192, 20)
        Me.txtDBPath.TabIndex = 7
        Me.txtDBPath.Text = "TextBox1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "데이터베이스경로"
        '
        'btnSelectPath
        '
        Me.btnSelectPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectPath.Location = New System.Drawing.Point(344, 128)
        Me.btnSelectPath.Name = "btnSelectPath"
        Me.btnSelectPath.Size = New System.Drawing.Size(24, 24)
        Me.btnSelectPath.TabIndex = 9
        Me.btnSelectPath.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.Location = New System.Drawing.Point(16, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 3)
        Me.Panel1.TabIndex = 10
        '
        'frmOption
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 208)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSelectPath)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDBPath)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.udSaveInterval)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkUseAutoSave)
        Me.Controls.Add(Me.chkUseRandom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.Text = "옵션"
        CType(Me.udSaveInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
