' Reads attributes back from Document by reflection: one routine prints every attribute on the
' class, the other prints the author of each DocumentProperties attribute on DocumentName.
Imports System.Reflection

Module ReflectingAttributes

    Public Sub GetMyAttributes()
        Dim att As Object()
        Dim mydoc As MemberInfo = GetType(Document)
        ' True includes attributes inherited from base types.
        att = mydoc.GetCustomAttributes(True)
        For i As Integer = 0 To att.Length - 1
            Console.WriteLine(att(i))
        Next
    End Sub

    Public Sub GetMyAttributesComplex()
        Dim t As Type = GetType(Document)
        Dim inf As PropertyInfo = t.GetProperty("DocumentName")
        If inf IsNot Nothing Then
            Dim atts As Attribute() = Attribute.GetCustomAttributes(inf)
            For Each att As Attribute In atts
                ' Exact type match skips subclasses; the shown declaration yields one Author line.
                If (att.GetType().Equals(GetType(DocumentPropertiesAttribute))) Then
                    Console.WriteLine("Author: {0}", CType(att, DocumentPropertiesAttribute).Author)
                End If
            Next
        End If
    End Sub
End Module
