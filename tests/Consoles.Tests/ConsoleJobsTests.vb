Imports System.IO
Imports Microsoft.VisualStudio.TestTools.UnitTesting

<TestClass>
Public Class ConsoleJobsTests

    <TestMethod>
    Public Sub CodingAttribute_PrintsTheDocumentNameAuthor()
        ' The printed lines are checked in order, then the check confirms that the program waits
        ' for Enter and exits with 0.
        ExpectLinesThenEnter(Start("CodingAttribute.exe"), "Author: Jordan Blake")
    End Sub

    <TestMethod>
    Public Sub Constructors_DefaultConstructorPrints100AndWaits()
        ExpectLinesThenEnter(Start("Constructors.exe"), "100")
    End Sub

    <TestMethod>
    Public Sub Structures_CountsConstructedOrdersAndShowsOrderInfo()
        ' The returned text is what the program printed after the expected lines; only its start
        ' is checked.
        StringAssert.StartsWith(ExpectLinesThenEnter(Start("Structures.exe"), "2", "Order info:"), "ID: 1, Date received: ")
    End Sub

    <TestMethod>
    Public Sub Properties_ReadsAndReplacesNamesThroughTheIndexer()
        ExpectLinesThenEnter(Start("Properties.exe"), "Rinaldi", "Visual Basic 2010 Unleashed")
    End Sub

    <TestMethod>
    Public Sub ValueTypesDemo_PrintsTheSamples()
        Using p = Start("ValueTypesDemo.exe")
            ' Exactly nine lines are read. Indexes 1 and 7 are not compared, and index 8 is only
            ' checked for presence.
            Dim lines = Enumerable.Range(0, 9).Select(Function(i) p.StandardOutput.ReadLine()).ToArray()
            ' Culture-independent samples: Integer, Byte, Char, Boolean, BigInteger, Integer.MinValue.
            CollectionAssert.AreEqual({"2", "0", "a", "True", "800000", "-2147483648"},
                                      {lines(0), lines(2), lines(3), lines(4), lines(5), lines(6)})
            Assert.IsNotNull(lines(8), "Date.MaxValue should be printed")
            ' A 500 ms wait that times out shows the program is blocked on input; after Enter it
            ' must end within 20 s.
            Assert.IsFalse(p.WaitForExit(500), "the program should wait for Enter")
            p.StandardInput.WriteLine()
            Assert.IsTrue(p.WaitForExit(20000))
        End Using
    End Sub

    <TestMethod>
    Public Sub CreatingInterfaces_PrintsTheLoadedDocument()
        ' Under MONO_IOMAP=all the fixed path C:\users\... is the folder C:/users/... of the working directory.
        Dim workDir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Passing "C:" to Path.Combine makes a folder literally named C: inside workDir, where the
        ' mapped fixed path lands.
        Dim docDir = Path.Combine(workDir, "C:", "users", "someuser", "downloads")
        Directory.CreateDirectory(docDir)
        Try
            File.WriteAllText(Path.Combine(docDir, "Win7_Key_Connect.txt"), "key-connect notes")
            ' The working directory is set to workDir so that the program's path resolves into the
            ' folders made above.
            ExpectLinesThenEnter(Start("CreatingInterfaces.exe", workDir, ioMap:=True), "key-connect notes")
        Finally
            ' The recursive delete removes the file and the whole folder chain even when an
            ' assertion fails.
            Directory.Delete(workDir, True)
        End Try
    End Sub

    <TestMethod>
    Public Sub UnmanagedCode_StartsAndStopsAtTheMissingWindowsDll()
        Using p = Start("UnmanagedCode.exe")
            p.StandardInput.WriteLine()
            ' Stderr is read to the end before waiting, so a full error pipe can't keep the
            ' process from exiting.
            Dim errors = p.StandardError.ReadToEnd()
            Assert.IsTrue(p.WaitForExit(20000))
            ' A non-zero exit code together with the DllNotFoundException text shows the program
            ' stopped at the native call.
            Assert.AreNotEqual(0, p.ExitCode)
            StringAssert.Contains(errors, "DllNotFoundException: shlwapi.dll")
        End Using
    End Sub

    <TestMethod>
    Public Sub BuildingCustomExceptions_ReportsTheMissingLastName()
        ExpectLinesThenEnter(Start("BuildingCustomExceptions.exe"), "ERROR: please specify at least the last name")
    End Sub

    <TestMethod>
    Public Sub OrganizingTypesWithinNamespaces_StartsAndEnds()
        Using p = Start("OrganizingTypesWithinNamespaces.exe")
            Assert.IsTrue(p.WaitForExit(20000))
            ' Stderr is passed as the failure message so that a crash shows its error; the program
            ' must print nothing and need no Enter.
            Assert.AreEqual(0, p.ExitCode, p.StandardError.ReadToEnd())
            Assert.AreEqual("", p.StandardOutput.ReadToEnd())
        End Using
    End Sub

End Class
