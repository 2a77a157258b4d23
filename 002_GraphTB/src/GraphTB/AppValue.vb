' Holds two shared, writable strings naming the product edition and the data version.
Namespace GraphTB
    Public Class AppValue
        Public Shared EditionName As String = "Standard Edition"

        Public Shared DataVersion As String = "1.40"
    End Class
End Namespace
