Imports System.ServiceModel.DomainServices.Hosting
Imports System.ServiceModel.DomainServices.Server.ApplicationServices

Namespace Web
''' <summary>
''' The sign-in service for the client's AuthenticationContext (WebContext): GetUser, Login and
''' Logout over the application's User.
''' </summary>
<EnableClientAccess()> _
Public Class AuthenticationService
    Inherits AuthenticationBase(Of User)
End Class
End Namespace
