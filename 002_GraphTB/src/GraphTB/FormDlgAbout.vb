Namespace GraphTB
''' <summary>
''' The about box: product name, version, edition and data version, closed by OK.
''' </summary>
Public Class FormDlgAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is built in code: the label holds four lines joined by vbCrLf inside a 260 by 70
    ''' box.
    ''' </summary>
    Public Sub New()

        Dim labelAbout As Label = New Label()
        labelAbout.Text = Application.ProductName & vbCrLf & _
            "Version " & Application.ProductVersion & vbCrLf & _
            AppValue.EditionName & vbCrLf & _
            "Data Version " & AppValue.DataVersion
        labelAbout.Location = New Point(20, 20)
        labelAbout.Size = New Size(260, 70)

        Dim buttonOK As Button = New Button()
        buttonOK.Text = "OK"
        ' Setting DialogResult makes a click on OK close the form when it is shown with
        ' ShowDialog. AcceptButton lets Enter do the same.
        buttonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        buttonOK.Location = New Point(110, 100)

        Me.Controls.Add(labelAbout)
        Me.Controls.Add(buttonOK)
        Me.AcceptButton = buttonOK
        Me.ClientSize = New Size(300, 140)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' CenterParent centres the dialog over the owner that is passed to ShowDialog.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "About"

    End Sub

End Class
End Namespace
