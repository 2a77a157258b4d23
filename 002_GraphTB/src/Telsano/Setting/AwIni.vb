Namespace Telsano.Setting
''' <summary>
''' Reads and writes settings in an ini file beside the program, named after it: [section]
''' lines followed by key=value lines. Sections and keys are matched without regard to case.
''' </summary>
Public Class AwIni

    Private _fileName As String = Path.ChangeExtension(Application.ExecutablePath, ".ini")

    ''' <summary>
    ''' The value of key in section, or defaultValue when the file or the key is missing.
    ''' </summary>
    Public Function GetValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String

        Dim lines As List(Of String) = Me.readLines()
        Dim index As Integer = Me.findKey(lines, section, key, Nothing)

        If index < 0 Then

            Return defaultValue

        End If

        Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()

    End Function

    ''' <summary>
    ''' Sets key in section to value, adding the section or the key where missing. The other
    ''' entries of the file stay as they are.
    ''' </summary>
    Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)

        Dim lines As List(Of String) = Me.readLines()
        Dim insertIndex As Integer
        Dim index As Integer = Me.findKey(lines, section, key, insertIndex)

        If 0 <= index Then

            lines(index) = key & "=" & value

        ElseIf 0 <= insertIndex Then

            lines.Insert(insertIndex, key & "=" & value)

        Else

            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)

        End If

        File.WriteAllLines(Me._fileName, lines.ToArray())

    End Sub

    Private Function readLines() As List(Of String)

        If Not File.Exists(Me._fileName) Then

            Return New List(Of String)()

        End If

        Return New List(Of String)(File.ReadAllLines(Me._fileName))

    End Function

    ''' <summary>
    ''' The line of key in section, or -1. insertIndex is the line after the section's last entry,
    ''' or -1 when the section is missing.
    ''' </summary>
    Private Function findKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef insertIndex As Integer) As Integer

        Dim inSection As Boolean = False

        insertIndex = -1

        For i As Integer = 0 To lines.Count - 1

            Dim line As String = lines(i).Trim()

            If line.StartsWith("[") AndAlso line.EndsWith("]") Then

                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)

                If inSection Then

                    insertIndex = i + 1

                End If

            ElseIf inSection AndAlso line.Contains("=") Then

                If String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then

                    Return i

                End If

                insertIndex = i + 1

            End If

        Next

        Return -1

    End Function

End Class
End Namespace
