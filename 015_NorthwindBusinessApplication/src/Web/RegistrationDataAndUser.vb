Imports System.ComponentModel.DataAnnotations
Imports System.ServiceModel.DomainServices.Server.ApplicationServices
Imports System.Web

Namespace Web
#Region "RegistrationData"

''' <summary>
''' Application-specific registration data – captures the set of data elements
''' required for a user to self-register to the site
''' </summary>
Public NotInheritable Class RegistrationData

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <Key(), _
        Required(ErrorMessageResourceName:="ValidationErrorRequiredField", ErrorMessageResourceType:=GetType(ErrorResources)), _
        StringLength(255, MinimumLength:=4, ErrorMessageResourceName:="ValidationErrorBadUserNameLength", ErrorMessageResourceType:=GetType(ErrorResources)), _
        RegularExpression("^[a-zA-Z0-9_]*$", ErrorMessageResourceName:="ValidationErrorInvalidUserName", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=0, Name:="UserNameLabel", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property UserName As String

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <Key(), _
        Required(ErrorMessageResourceName:="ValidationErrorRequiredField", ErrorMessageResourceType:=GetType(ErrorResources)), _
        RegularExpression("^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$", ErrorMessageResourceName:="ValidationErrorInvalidEmail", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=2, Name:="EmailLabel", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property Email As String

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <Required(ErrorMessageResourceName:="ValidationErrorRequiredField", ErrorMessageResourceType:=GetType(ErrorResources)), _
        StringLength(50, MinimumLength:=7, ErrorMessageResourceName:="ValidationErrorBadPasswordLength", ErrorMessageResourceType:=GetType(ErrorResources)), _
        RegularExpression("^.*[^a-zA-Z0-9].*$", ErrorMessageResourceName:="ValidationErrorBadPasswordStrength", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=3, Name:="PasswordLabel", Description:="PasswordDescription", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property Password As String

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <StringLength(255, MinimumLength:=0, ErrorMessageResourceName:="ValidationErrorBadFriendlyNameLength", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=1, Name:="FriendlyNameLabel", Description:="FriendlyNameDescription", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property FriendlyName As String

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <Required(ErrorMessageResourceName:="ValidationErrorRequiredField", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=5, Name:="SecurityQuestionLabel", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property Question As String

    ''' <summary>
    ''' Validation errors will use the String resources in ErrorResources
    ''' </summary>
    <Required(ErrorMessageResourceName:="ValidationErrorRequiredField", ErrorMessageResourceType:=GetType(ErrorResources)), _
        Display(Order:=6, Name:="SecurityAnswerLabel", ResourceType:=GetType(RegistrationDataResources))> _
    Public Property Answer As String

End Class
#End Region

#Region "User"

''' <summary>
''' Application-specific user data
''' </summary>
Public Class User
    Inherits UserBase

    ''' <summary>
    ''' Get the human-readable version of the name - either the friendly name
    ''' or the user name if the friendly name is not specified
    ''' </summary>
    Public ReadOnly Property DisplayName As String
        Get
            ' IsNullOrEmpty treats both Nothing and an empty string as unset, so either falls back
            ' to the user name. A friendly name made only of spaces is not empty and is returned
            ' as it is, so the display name can then look blank.
            If Not String.IsNullOrEmpty(FriendlyName) Then
                ' Any non-empty friendly name wins, and the user name is then not shown at all.
                Return FriendlyName
            Else
                ' Name is inherited from UserBase and is the only source of the display name when
                ' no friendly name is set.
                Return Name
            End If
        End Get
    End Property

    ''' <summary>
    ''' Plain auto-property with no checks of its own. DisplayName stores nothing and reads this
    ''' value on every call, so a change here shows up on the next read.
    ''' </summary>
    Public Property FriendlyName As String

End Class

#End Region

End Namespace
