' Brings the People namespaces into scope so their types resolve unqualified; Main is empty and
' does nothing.
Imports OrganizingTypesWithinNamespaces.People
Imports OrganizingTypesWithinNamespaces.People.Work
Imports OrganizingTypesWithinNamespaces.People.Personal

Module Module1

    Sub Main()

    End Sub

End Module
