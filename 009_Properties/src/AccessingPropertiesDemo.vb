Class AccessingPropertiesDemo

    ''' <summary>
    ''' Visual Basic names ignore case, so p.Lastname below reads LastName.
    ''' </summary>
    Public Sub AccessDemo()

        Dim p As New Person
        p.FirstName = "Marco"
        p.LastName = "Rinaldi"
        ' This works fine due to property get procedure
        If p.Lastname.ToLower = "rinaldi" Then
            Console.WriteLine(p.LastName)
        End If

    End Sub


End Class
