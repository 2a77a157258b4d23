Option Strict On
Option Explicit On 

Partial Public Class AwGraph
	Inherits System.Windows.Forms.UserControl

	Private pictureDisplayPanel As System.Windows.Forms.PictureBox
	Private components As System.ComponentModel.Container = Nothing

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()

		pictureDisplayPanel = New System.Windows.Forms.PictureBox()
		Me.SuspendLayout()
		' 
		' pictureDisplayPanel
		' 
		pictureDisplayPanel.Dock = System.Windows.Forms.DockStyle.Fill
		pictureDisplayPanel.Name = "pictureDisplayPanel"
		pictureDisplayPanel.Size = New System.Drawing.Size(600, 300)
		pictureDisplayPanel.TabIndex = 2
		pictureDisplayPanel.TabStop = False
		' 
		' AwGraph
		' 
		Me.Controls.AddRange(New System.Windows.Forms.Control() {pictureDisplayPanel})
		Me.Name = "AwGraph"
		Me.Size = New System.Drawing.Size(600, 300)
		Me.ResumeLayout(False)

	End Sub

End Class
