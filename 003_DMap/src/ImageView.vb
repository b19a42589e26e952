''' <summary>
''' The map image viewer that File > open map image shows as a child window: Viewer shows the
''' picture fitted to the window, and Label7 its size in pixels.
''' </summary>
Public Class ImageView
    Inherits System.Windows.Forms.Form

    Friend WithEvents Viewer As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        Me.Viewer = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Viewer.SizeMode = PictureBoxSizeMode.Zoom
        Me.Viewer.Dock = DockStyle.Fill
        Me.Label7.Dock = DockStyle.Bottom
        Me.Label7.Height = 20
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.Viewer)
        Me.Controls.Add(Me.Label7)
        Me.Text = "지도 이미지"
    End Sub
End Class
