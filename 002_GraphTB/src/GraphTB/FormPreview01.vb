Namespace GraphTB
''' <summary>
''' Preview style "1 tier": a landscape sheet, as it would print, with the graph's current page
''' filling it. The sheet is drawn here through AwGraphBuild.DrawPage, so no printer is needed.
''' </summary>
Public Class FormPreview01
    Inherits System.Windows.Forms.Form

    ' 用紙の余白
    Private Const SHEET_MARGIN As Integer = 50

    Private pictureSheet As PictureBox = New PictureBox()

    Public Sub New(ByVal graphBuild As AwGraphBuild)

        Me.New(graphBuild, 1, New Size(1100, 850))

    End Sub

    ''' <summary>
    ''' Draws tiers pages one above the other, from the graph's current page on.
    ''' </summary>
    Protected Sub New(ByVal graphBuild As AwGraphBuild, ByVal tiers As Integer, ByVal sheetSize As Size)

        Dim sheet As Bitmap = New Bitmap(sheetSize.Width, sheetSize.Height)
        Dim tierHeight As Integer = (sheetSize.Height - SHEET_MARGIN * (tiers + 1)) \ tiers

        Using g As Graphics = Graphics.FromImage(sheet)

            g.Clear(Color.White)

            For tier As Integer = 0 To tiers - 1

                Dim bounds As Rectangle = New Rectangle(SHEET_MARGIN, SHEET_MARGIN + tier * (tierHeight + SHEET_MARGIN), sheetSize.Width - SHEET_MARGIN * 2, tierHeight)

                graphBuild.DrawPage(g, bounds, graphBuild.CurrentPageIndex + tier)

            Next

        End Using

        Me.pictureSheet.Image = sheet
        Me.pictureSheet.Dock = DockStyle.Fill
        Me.pictureSheet.SizeMode = PictureBoxSizeMode.Zoom
        Me.pictureSheet.BackColor = Color.Gray

        Me.Controls.Add(Me.pictureSheet)
        Me.ClientSize = New Size(sheetSize.Width \ 2, sheetSize.Height \ 2)
        Me.Text = "Preview"

    End Sub

End Class
End Namespace
