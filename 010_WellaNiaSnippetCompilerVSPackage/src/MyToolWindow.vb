' Hosts a new MyControl as the content of a Visual Studio tool window, which the attribute's GUID
' identifies across sessions.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualStudio.Shell

<Guid(GuidList.guidToolWindowPersistanceString)> _
Public Class MyToolWindow
    Inherits ToolWindowPane
    Public Sub New()
        MyBase.New(Nothing)

        Me.Caption = Resources.ToolWindowTitle
        Me.BitmapResourceID = 301
        Me.BitmapIndex = 1

        Me.Content = New MyControl()
    End Sub

End Class
