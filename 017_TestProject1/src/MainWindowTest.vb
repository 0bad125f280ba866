Imports Microsoft.VisualStudio.TestTools.UnitTesting

<TestClass()> Public Class MainWindowTest


    Private testContextInstance As TestContext

    '''<summary>
    '''Gets or sets the test context which provides
    '''information about and functionality for the current test run.
    '''</summary>
    Public Property TestContext() As TestContext
        Get
            Return testContextInstance
        End Get
        Set(ByVal value As TestContext)
            testContextInstance = value
        End Set
    End Property

    ''' <summary>
    ''' DeploymentItem copies the executable into the test deployment folder before running.
    ''' </summary>
    <TestMethod()> _
    <DeploymentItem("IntelliTraceSampleApp.exe")> _
    Public Sub OpenFileTest()
        Dim target As IntelliTraceSampleApp.MainWindow_Accessor = New IntelliTraceSampleApp.MainWindow_Accessor()

        ' The integer -1 converts implicitly to the string "-1", so this passes only when OpenFile
        ' returns exactly that text.
        Dim expected As String = -1
        Dim actual As String
        actual = target.OpenFile()
        Assert.AreEqual(expected, actual)
    End Sub

End Class
