Imports System.IO
Imports Microsoft.VisualStudio.TestTools.UnitTesting
Imports Work = OrganizingTypesWithinNamespaces.People.Work
Imports Personal = OrganizingTypesWithinNamespaces.People.Personal

<TestClass>
Public Class ConsoleRulesTests

    <TestMethod>
    Public Sub Constructors_RejectAnEmptySurname()
        ' Nothing and the empty string are both rejected, by the one-argument constructor and the
        ' four-argument one alike.
        For Each surname In {Nothing, ""}
            Assert.ThrowsExactly(Of ArgumentException)(Function() New Global.Constructors.Contact(surname))
            Assert.ThrowsExactly(Of ArgumentException)(Function() New Global.Constructors.Contact("Anna", surname, "a@b.example", "Street 1"))
        Next
        Dim c As New Global.Constructors.Contact("Rossi")
        Assert.AreEqual("Rossi", c.LastName)
        ' The one-argument constructor leaves Email as an empty string, not Nothing.
        Assert.AreEqual("", c.Email)
    End Sub

    <TestMethod>
    Public Sub BuildingCustomExceptions_FullNameNeedsALastName()
        Dim p As New Global.BuildingCustomExceptions.Person With {.FirstName = "John", .LastName = "Smith"}
        ' FullName puts the last name first, then the first name.
        Assert.AreEqual("Smith John", p.FullName())
        ' The check runs on every FullName call, so a person who was valid fails once LastName is
        ' cleared.
        For Each lastName In {Nothing, ""}
            p.LastName = lastName
            Assert.ThrowsExactly(Of Global.BuildingCustomExceptions.MissingLastNameException)(Function() p.FullName())
        Next
    End Sub

    <TestMethod>
    Public Sub Properties_IndexerOutside0To2Throws()
        Dim names As New Global.Properties.TestDataAccess
        Assert.AreEqual("Marco", names(0))
        ' Valid indexes run from 0 to 2; reading past the end and writing below zero both throw.
        Assert.ThrowsExactly(Of IndexOutOfRangeException)(Function() names(3))
        Assert.ThrowsExactly(Of IndexOutOfRangeException)(Sub() names(-1) = "x")
    End Sub

    <TestMethod>
    Public Sub OrganizingTypes_ContactEmailAndPeopleToString()
        Dim contact As New Personal.Contact()
        Assert.IsFalse(contact.HasEmailAddress)
        ' An empty address counts as no address, just like one that was never set.
        contact.EmailAddress = ""
        Assert.IsFalse(contact.HasEmailAddress)
        contact.EmailAddress = "anna@example.com"
        Assert.IsTrue(contact.HasEmailAddress)

        Dim customer As New Work.Customer With {.FirstName = "Anna", .LastName = "Rossi", .CompanyName = "Contoso"}
        ' Customer prints the last name and company, while Employee prints the title, first name
        ' and last name.
        Assert.AreEqual("Rossi from Contoso", customer.ToString())
        Dim employee As New Work.Employee With {.FirstName = "Anna", .LastName = "Rossi", .Title = "Dr."}
        Assert.AreEqual("Dr. Anna Rossi", employee.ToString())
    End Sub

    <TestMethod>
    Public Sub CreatingInterfaces_DocumentSaveThenLoad()
        ' GetTempFileName creates an empty file, which the first Save overwrites; Finally deletes
        ' it either way.
        Dim fileName = Path.GetTempFileName()
        Try
            ' The variable is declared as the interface so that Save and Load are called through
            ' IDocument.
            Dim saved As Global.CreatingInterfaces.IDocument = New Global.CreatingInterfaces.Document With {.Content = "first text"}
            saved.Save(fileName)
            saved.Content = "second"
            saved.Save(fileName)
            Dim loaded As Global.CreatingInterfaces.IDocument = New Global.CreatingInterfaces.Document
            loaded.Load(fileName)
            Assert.AreEqual("second", loaded.Content, "Save overwrites the file")
        Finally
            File.Delete(fileName)
        End Try
    End Sub

End Class
