Imports Microsoft.VisualStudio.TestTools.UnitTesting
Imports NorthwindBusinessApplication.Web

<TestClass()>
Public Class UserTests

    <TestMethod()>
    Public Sub DisplayNameIsTheFriendlyNameElseTheUserName()
        Dim user As New User With {.Name = "nancy_d", .FriendlyName = "Nancy"}
        Assert.AreEqual("Nancy", user.DisplayName)

        ' Nothing and an empty string both fall back to Name.
        user.FriendlyName = Nothing
        Assert.AreEqual("nancy_d", user.DisplayName)
        user.FriendlyName = ""
        Assert.AreEqual("nancy_d", user.DisplayName)
    End Sub

End Class
