' Stand-in for CATIA V5's KnowledgewareTypeLib automation library: a part's user parameters.
Namespace KnowledgewareTypeLib

    ''' <summary>
    ''' A name with no such parameter gives Nothing in this stub, unlike CATIA, which raises an
    ''' error.
    ''' </summary>
    Public Class Parameters

        Friend ReadOnly All As New List(Of Parameter)

        Public Function CreateInteger(name As String, value As Integer) As Parameter
            Return Create(name, "Integer", value)
        End Function

        Public Function CreateReal(name As String, value As Double) As Parameter
            Return Create(name, "Real", value)
        End Function

        Public Function CreateDimension(name As String, magnitude As String, value As Double) As Parameter
            Return Create(name, magnitude, value)
        End Function

        Public Function CreateString(name As String, value As String) As Parameter
            Return Create(name, "String", value)
        End Function

        Public Function Item(name As String) As Parameter
            Return All.Find(Function(p) p.Name = name)
        End Function

        Private Function Create(name As String, kind As String, value As Object) As Parameter
            Dim p As New Parameter With {.Name = name, .Kind = kind, .Value = value}
            All.Add(p)
            Return p
        End Function

    End Class

    Public Class Parameter

        Public Property Name As String
        Public Property Kind As String
        Public Property Value As Object

        Public Sub Rename(newName As String)
            Name = newName
        End Sub

    End Class

End Namespace
