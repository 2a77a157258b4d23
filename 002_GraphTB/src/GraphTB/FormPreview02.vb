Namespace GraphTB
''' <summary>
''' Preview style "2 tiers": a portrait sheet with the graph's current page above the next one.
''' </summary>
Public Class FormPreview02
    Inherits FormPreview01

    Public Sub New(ByVal graphBuild As AwGraphBuild)

        MyBase.New(graphBuild, 2, New Size(850, 1100))

    End Sub

End Class
End Namespace
