Imports System.ComponentModel.DataAnnotations
Imports Microsoft.VisualStudio.TestTools.UnitTesting
Imports NorthwindBusinessApplication
Imports NorthwindBusinessApplication.Web

''' <summary>
''' RegistrationData's rules, checked the way the RIA pipeline checks them: through DataAnnotations'
''' Validator, with the error texts and field names taken from the server's resources.
''' </summary>
<TestClass()>
Public Class RegistrationDataTests

    Private Shared Function ValidData() As RegistrationData
        ' Every rule passes on these values; each test breaks fields from this baseline.
        Return New RegistrationData With {.UserName = "nancy_d", .Email = "nancy.davolio@northwind.example.com",
            .Password = "pa$$word", .FriendlyName = "Nancy", .Question = "First pet?", .Answer = "Rex"}
    End Function

    ''' <summary>Validates every property and returns the error texts by member name.</summary>
    Private Shared Function Errors(ByVal data As RegistrationData) As Dictionary(Of String, String)
        Dim results As New List(Of ValidationResult)
        ' True makes every validation attribute run, not only Required; the Boolean result is
        ' ignored because the list holds the errors.
        Validator.TryValidateObject(data, New ValidationContext(data, Nothing, Nothing), results, True)
        ' Each result must name exactly one member, and ToDictionary throws if a property reports
        ' two errors, so each test breaks a field in only one way at a time.
        Return results.ToDictionary(Function(r) r.MemberNames.Single(), Function(r) r.ErrorMessage)
    End Function

    <TestMethod()>
    Public Sub MissingRequiredFieldsAreNamedWithTheirLabels()
        Dim data = ValidData()
        data.UserName = Nothing
        data.Email = ""
        data.Password = Nothing
        data.Question = Nothing
        data.Answer = ""
        ' FriendlyName may be empty, so five blank fields give exactly five errors; Nothing and ""
        ' both count as missing.
        data.FriendlyName = Nothing   ' optional
        Dim found = Errors(data)

        Assert.AreEqual(5, found.Count)
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorRequiredField, RegistrationDataResources.UserNameLabel), found("UserName"))
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorRequiredField, RegistrationDataResources.SecurityAnswerLabel), found("Answer"))
        ' This also fixes the English text the resources give for a missing field.
        Assert.AreEqual("User name is required.", found("UserName"))
    End Sub

    <TestMethod()>
    Public Sub UserNameNeedsFourToTwoHundredFiftyFiveLettersDigitsOrUnderscores()
        Dim data = ValidData()
        data.UserName = "abc"
        ' The message takes the label, the maximum 255 and the minimum 4; "abc" is one short of
        ' the minimum.
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorBadUserNameLength, RegistrationDataResources.UserNameLabel, 255, 4),
                        Errors(data)("UserName"))
        ' 256 characters is one over the maximum.
        data.UserName = New String("a"c, 256)
        Assert.IsTrue(Errors(data).ContainsKey("UserName"))
        ' Exactly four characters passes, so the minimum is inclusive.
        data.UserName = "abcd"
        Assert.AreEqual(0, Errors(data).Count)

        ' A space is rejected, and so is a hyphen below: only letters, digits and underscores are
        ' allowed.
        data.UserName = "nancy d"
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorInvalidUserName, RegistrationDataResources.UserNameLabel),
                        Errors(data)("UserName"))
        data.UserName = "nancy-d"
        Assert.IsTrue(Errors(data).ContainsKey("UserName"))
    End Sub

    <TestMethod()>
    Public Sub EmailMustHaveAddressForm()
        Dim data = ValidData()
        ' An address with no dot after the @ is rejected.
        data.Email = "nancy@northwind"
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorInvalidEmail, RegistrationDataResources.EmailLabel),
                        Errors(data)("Email"))
        data.Email = "nancy@northwind.com"
        Assert.AreEqual(0, Errors(data).Count)
    End Sub

    <TestMethod()>
    Public Sub PasswordNeedsSevenToFiftyCharactersWithOneNotLetterOrDigit()
        Dim data = ValidData()
        ' Six characters, one short of the seven needed; the message takes the label, 50 and 7.
        data.Password = "pa$$wd"
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorBadPasswordLength, RegistrationDataResources.PasswordLabel, 50, 7),
                        Errors(data)("Password"))
        ' Seven characters passes, so seven is allowed.
        data.Password = "pa$$wrd"
        Assert.AreEqual(0, Errors(data).Count)

        ' Long enough, but only letters and digits, so the strength rule fails.
        data.Password = "Password1"
        Assert.AreEqual(String.Format(ErrorResources.ValidationErrorBadPasswordStrength, RegistrationDataResources.PasswordLabel),
                        Errors(data)("Password"))
    End Sub

End Class
