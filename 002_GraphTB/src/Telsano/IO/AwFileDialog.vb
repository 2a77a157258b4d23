Namespace Telsano.IO
''' <summary>
''' Shows the standard open and save dialogs and returns the chosen path, or "" when cancelled.
''' </summary>
Public Class AwFileDialog

    Public Shared Function GetOpenFileName(ByVal title As String, ByVal initialDirectory As String, ByVal filter As String) As String

        ' The open dialog starts with no file name filled in.
        Return showFileDialog(New OpenFileDialog(), title, initialDirectory, "", filter)

    End Function

    Public Shared Function GetSaveFileName(ByVal title As String, ByVal initialDirectory As String, ByVal fileName As String, ByVal filter As String) As String

        Return showFileDialog(New SaveFileDialog(), title, initialDirectory, fileName, filter)

    End Function

    Private Shared Function showFileDialog(ByVal dialog As FileDialog, ByVal title As String, ByVal initialDirectory As String, ByVal fileName As String, ByVal filter As String) As String

        ' Using disposes the dialog that the public function created, on both return paths.
        Using dialog

            dialog.Title = title
            dialog.InitialDirectory = initialDirectory
            dialog.FileName = fileName
            dialog.Filter = filter

            ' Any result other than OK, such as Cancel or closing the window, falls through to "",
            ' which callers read as nothing chosen.
            If dialog.ShowDialog() = DialogResult.OK Then

                Return dialog.FileName

            End If

            Return ""

        End Using

    End Function

End Class
End Namespace
