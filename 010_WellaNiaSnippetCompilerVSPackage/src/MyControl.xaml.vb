' Compiles the source typed in the code box with the CodeDom compiler for the language picked in
' the combo box, and lists any compiler errors. The click handler passes the combo item's text to
' Compile. Compile reads the text box directly and returns Nothing on success, which clears the
' list.
Imports System.Windows.Controls

''' <summary>
''' Interaction logic for MyControl.xaml
''' </summary>
Public Class MyControl
    Inherits UserControl
    ''' <summary>
    ''' Initializes a new instance of the <see cref="MyControl"/> class.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        ' Any exception, such as an unknown language name, replaces the list with its message.
        Try
            ' Empty code skips compiling, so the list keeps the previous results.
            If Not String.IsNullOrEmpty(CodeTextBox.Text) Then
                ErrorsListBox.ItemsSource = Compile(CType(LanguageCombo.SelectedItem, ComboBoxItem).Content.ToString())
            End If

        Catch ex As Exception
            ErrorsListBox.ItemsSource = {ex.Message}
        End Try
    End Sub

    Private Function Compile(language As String) As IEnumerable(Of String)
        Dim codeDomProvider As System.CodeDom.Compiler.CodeDomProvider = System.CodeDom.Compiler.CodeDomProvider.CreateProvider(language)
        Dim compilerParams As New System.CodeDom.Compiler.CompilerParameters

        With compilerParams
            .GenerateExecutable = False
            ' The assembly is built in memory only to collect diagnostics. Only System.dll is
            ' referenced, so code that needs other assemblies reports errors.
            .GenerateInMemory = True
            .IncludeDebugInformation = False
            .ReferencedAssemblies.Add("System.dll")
        End With

        Dim results As System.CodeDom.Compiler.CompilerResults = codeDomProvider.CompileAssemblyFromSource(compilerParams, CodeTextBox.Text)

        ' Errors also holds warnings, so a warning on its own still fills the list.
        If results.Errors.Count = 0 Then Return Nothing

        Dim errors As New List(Of String)

        For Each err As System.CodeDom.Compiler.CompilerError In results.Errors
            errors.Add(err.ErrorText & " Line " & err.Line.ToString())
        Next

        Return errors.AsEnumerable()

    End Function

End Class
