Namespace Telsano.Graph
Partial Class AwGraph
    Inherits System.Windows.Forms.UserControl

#Region " Windows フォーム デザイナで生成されたコード "

    Private components As System.ComponentModel.IContainer = Nothing
    Private pictureDisplayPanel As System.Windows.Forms.PictureBox

    'Component の Dispose を上書きしてコンポーネント一覧を後処理します.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です.
    'Windows フォーム デザイナを使用して変更できます.  
    'コード エディタを使って変更しないでください.
    Private Sub InitializeComponent()
        Me.pictureDisplayPanel = New System.Windows.Forms.PictureBox()
        CType(Me.pictureDisplayPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureDisplayPanel
        '
        Me.pictureDisplayPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictureDisplayPanel.Location = New System.Drawing.Point(0, 0)
        Me.pictureDisplayPanel.Name = "pictureDisplayPanel"
        Me.pictureDisplayPanel.Size = New System.Drawing.Size(600, 300)
        Me.pictureDisplayPanel.TabIndex = 3
        Me.pictureDisplayPanel.TabStop = False
        '
        'AwGraph
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.pictureDisplayPanel)
        Me.Name = "AwGraph"
        Me.Size = New System.Drawing.Size(600, 300)
        CType(Me.pictureDisplayPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
