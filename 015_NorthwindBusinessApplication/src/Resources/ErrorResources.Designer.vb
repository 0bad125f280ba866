Option Strict On
Option Explicit On

''' <summary>
''' Error texts for validation and membership failures.
''' Strongly typed access to ErrorResources.resx (manifest name NorthwindBusinessApplication.ErrorResources); the
''' Silverlight client (026) holds a copy of this class with the same keys.
''' </summary>
<Global.System.Diagnostics.DebuggerNonUserCode()> _
Public Class ErrorResources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
    End Sub

    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If resourceMan Is Nothing Then
                resourceMan = New Global.System.Resources.ResourceManager("NorthwindBusinessApplication.ErrorResources", GetType(ErrorResources).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property ErrorBadUserNameOrPassword() As String
        Get
            Return ResourceManager.GetString("ErrorBadUserNameOrPassword", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MembershipCreateStatusDuplicateEmail() As String
        Get
            Return ResourceManager.GetString("MembershipCreateStatusDuplicateEmail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MembershipCreateStatusDuplicateUserName() As String
        Get
            Return ResourceManager.GetString("MembershipCreateStatusDuplicateUserName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MembershipCreateStatusProviderError() As String
        Get
            Return ResourceManager.GetString("MembershipCreateStatusProviderError", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MembershipCreateStatusUserRejected() As String
        Get
            Return ResourceManager.GetString("MembershipCreateStatusUserRejected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorBadFriendlyNameLength() As String
        Get
            Return ResourceManager.GetString("ValidationErrorBadFriendlyNameLength", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorBadPasswordLength() As String
        Get
            Return ResourceManager.GetString("ValidationErrorBadPasswordLength", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorBadPasswordStrength() As String
        Get
            Return ResourceManager.GetString("ValidationErrorBadPasswordStrength", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorBadUserNameLength() As String
        Get
            Return ResourceManager.GetString("ValidationErrorBadUserNameLength", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorInvalidEmail() As String
        Get
            Return ResourceManager.GetString("ValidationErrorInvalidEmail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorInvalidUserName() As String
        Get
            Return ResourceManager.GetString("ValidationErrorInvalidUserName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorPasswordConfirmationMismatch() As String
        Get
            Return ResourceManager.GetString("ValidationErrorPasswordConfirmationMismatch", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidationErrorRequiredField() As String
        Get
            Return ResourceManager.GetString("ValidationErrorRequiredField", resourceCulture)
        End Get
    End Property

End Class
