''' <summary>
''' Edits a MyConfig object through this form. The caller assigns config, ViewConfig copies its
''' values into the controls, and SaveConfig writes the controls back into the same object. The
''' auto-save check box enables or disables the interval controls, and the folder button fills the
''' path box.
''' </summary>
Public Class frmOption

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드는 InitializeComponent() 호출 뒤에 추가하십시오.

    End Sub

    ''' <summary>
    ''' Must be assigned before ViewConfig or SaveConfig; both return without doing anything while
    ''' it is Nothing.
    ''' </summary>
    Public config As MyConfig
    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub ViewConfig()
        If config Is Nothing Then Return

        If config.UseRandSymbol Then
            chkUseRandom.CheckState = CheckState.Checked
        Else
            chkUseRandom.CheckState = CheckState.Unchecked
        End If
        If config.UseAutoSave Then
            chkUseAutoSave.CheckState = CheckState.Checked
            ' AutoSaveInterval is in milliseconds and the control shows minutes, so 300000 becomes
            ' 5; with auto-save off the control keeps its previous value.
            udSaveInterval.Value = config.AutoSaveInterval / 1000 / 60
        Else
            chkUseAutoSave.CheckState = CheckState.Unchecked
        End If
        txtDBPath.Text = config.DBPath
        chkUseAutoSave_CheckedChanged(chkUseAutoSave, EventArgs.Empty)
    End Sub

    Public Sub SaveConfig()
        If config Is Nothing Then Return

        If chkUseRandom.CheckState = CheckState.Checked Then
            config.UseRandSymbol = True
        Else
            config.UseRandSymbol = False
        End If
        If chkUseAutoSave.CheckState = CheckState.Checked Then
            config.UseAutoSave = True
        Else
            chkUseRandom.CheckState = CheckState.Unchecked
            config.UseAutoSave = False
        End If
        ' Converts minutes back to milliseconds (5 becomes 300000), stored even when auto-save is
        ' off.
        config.AutoSaveInterval = udSaveInterval.Value * 1000 * 60
        ' An empty path box falls back to the DialectDatabase folder under the startup directory.
        If txtDBPath.Text = "" Then
            config.DBPath = Application.StartupPath & "\DialectDatabase"
        Else
            config.DBPath = txtDBPath.Text
        End If
    End Sub

    ''' <summary>
    ''' Fires only on a state change, so ViewConfig also calls it for the state it sets.
    ''' </summary>
    Private Sub chkUseAutoSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseAutoSave.CheckedChanged
        If chkUseAutoSave.CheckState = CheckState.Checked Then
            Label1.Enabled = True
            Label2.Enabled = True
            udSaveInterval.Enabled = True
        Else
            Label1.Enabled = False
            Label2.Enabled = False
            udSaveInterval.Enabled = False
        End If
    End Sub

    Private Sub btnSelectPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPath.Click
        FBrowserDlg.Description = "방언데이터베이스가 존재하는 루트경로를 지적하십시오."
        ' Opens the browser at the current path; on cancel the text box is left unchanged.
        FBrowserDlg.SelectedPath = txtDBPath.Text
        If FBrowserDlg.ShowDialog() = DialogResult.OK Then
            txtDBPath.Text = FBrowserDlg.SelectedPath
        End If
    End Sub
End Class
