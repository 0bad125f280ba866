Option Strict On
Option Explicit On

''' <summary>
''' Labels and descriptions of the registration fields.
''' Strongly typed access to RegistrationDataResources.resx (manifest name NorthwindBusinessApplication.RegistrationDataResources); the
''' Silverlight client (026) holds a copy of this class with the same keys.
''' </summary>
<Global.System.Diagnostics.DebuggerNonUserCode()> _
Public Class RegistrationDataResources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
    End Sub

    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If resourceMan Is Nothing Then
                resourceMan = New Global.System.Resources.ResourceManager("NorthwindBusinessApplication.RegistrationDataResources", GetType(RegistrationDataResources).Assembly)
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

    Public Shared ReadOnly Property EmailLabel() As String
        Get
            Return ResourceManager.GetString("EmailLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FriendlyNameLabel() As String
        Get
            Return ResourceManager.GetString("FriendlyNameLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PasswordConfirmationLabel() As String
        Get
            Return ResourceManager.GetString("PasswordConfirmationLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PasswordLabel() As String
        Get
            Return ResourceManager.GetString("PasswordLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SecurityAnswerLabel() As String
        Get
            Return ResourceManager.GetString("SecurityAnswerLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SecurityQuestionLabel() As String
        Get
            Return ResourceManager.GetString("SecurityQuestionLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UserNameLabel() As String
        Get
            Return ResourceManager.GetString("UserNameLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FriendlyNameDescription() As String
        Get
            Return ResourceManager.GetString("FriendlyNameDescription", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PasswordDescription() As String
        Get
            Return ResourceManager.GetString("PasswordDescription", resourceCulture)
        End Get
    End Property

End Class
