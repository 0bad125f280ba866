Imports Microsoft.VisualStudio
Imports Microsoft.VisualStudio.Shell
Imports Microsoft.VisualStudio.Shell.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.ComponentModel.Design

''' <summary>
''' This is the class that implements the package exposed by this assembly.
'''
''' The minimum requirement for a class to be considered a valid package for Visual Studio
''' is to implement the IVsPackage interface and register itself with the shell.
''' This package uses the helper classes defined inside the Managed Package Framework (MPF)
''' to do it: it derives from the Package class that provides the implementation of the 
''' IVsPackage interface and uses the registration attributes defined in the framework to 
''' register itself and its components with the shell.
''' </summary>
' This attribute tells the PkgDef creation utility (CreatePkgDef.exe) that this class is
' a package.
<PackageRegistration(UseManagedResourcesOnly:=True)> _
<InstalledProductRegistration("#110", "#112", "1.0", IconResourceID:=400)> _
<ProvideMenuResource("Menus.ctmenu", 1)> _
<ProvideToolWindow(GetType(MyToolWindow))> _
<Guid(GuidList.guidSnippetCompilerVSPackagePkgString)> _
Public NotInheritable Class SnippetCompilerVSPackagePackage
    Inherits Package

    ''' <summary>
    ''' Default constructor of the package.
    ''' Inside this method you can place any initialization code that does not require 
    ''' any Visual Studio service because at this point the package object is created but 
    ''' not sited yet inside Visual Studio environment. The place to do all the other 
    ''' initialization is the Initialize method.
    ''' </summary>
    Public Sub New()
        Trace.WriteLine(String.Format(System.Globalization.CultureInfo.CurrentCulture, "Entering constructor for: {0}", Me.GetType().Name))
    End Sub

    Private Sub ShowToolWindow(sender As [Object], e As EventArgs)

        ' Instance 0 with create set to True: the one tool window is created on first request and
        ' reused after that.
        Dim window As ToolWindowPane = Me.FindToolWindow(GetType(MyToolWindow), 0, True)
        If window Is Nothing OrElse window.Frame Is Nothing Then
            Throw New NotSupportedException(Resources.CanNotCreateWindow)
        End If
        ' The frame is shown through IVsWindowFrame, because ToolWindowPane.Frame is typed as
        ' Object.
        Dim windowFrame As IVsWindowFrame = TryCast(window.Frame, IVsWindowFrame)

        ' ThrowOnFailure turns a failed HRESULT from Show into an exception instead of ignoring
        ' it.
        ErrorHandler.ThrowOnFailure(windowFrame.Show())
    End Sub

    '''<summary>
    ''' Initialization of the package; this method is called right after the package is sited, so this is the place
    ''' where you can put all the initialization code that rely on services provided by VisualStudio.
    ''' </summary>
    Protected Overrides Sub Initialize()
        Trace.WriteLine(String.Format(System.Globalization.CultureInfo.CurrentCulture, "Entering Initialize() of: {0}", Me.GetType().Name))
        ' Base initialization runs first, before any service is requested.
        MyBase.Initialize()
        ' Add our command handlers for menu (commands must exist in the .vsct file)
        Dim mcs As OleMenuCommandService = TryCast(GetService(GetType(IMenuCommandService)), OleMenuCommandService)
        ' When the menu service is unavailable, no command is added and the menu item has no
        ' handler.
        If Nothing IsNot mcs Then
            ' Create the command for the tool window
            Dim toolwndCommandID As New CommandID(GuidList.guidSnippetCompilerVSPackageCmdSet, CInt(PkgCmdIDList.cmdidSnippetCompiler))
            ' Each time the command is invoked, ShowToolWindow runs and opens or focuses the
            ' window.
            Dim menuToolWin As New MenuCommand(New EventHandler(AddressOf ShowToolWindow), toolwndCommandID)
            mcs.AddCommand(menuToolWin)
        End If
    End Sub


End Class
