' Stand-in for CATIA V5's MECMOD automation library: a part document and its part.
Namespace MECMOD

    Public Class PartDocument
        Inherits INFITF.Document

        Public ReadOnly Property Part As New Part

    End Class

    Public Class Part

        Public ReadOnly Property Parameters As New KnowledgewareTypeLib.Parameters

        ''' <summary>Stands in for CATIA showing the updated part: prints each of its parameters.</summary>
        Public Sub Update()
            For Each p As KnowledgewareTypeLib.Parameter In Parameters.All
                Console.WriteLine(String.Format(Globalization.CultureInfo.InvariantCulture, "{0} ({1}) = {2}", p.Name, p.Kind, p.Value))
            Next
        End Sub

    End Class

End Namespace
