' Models a text document whose class and DocumentName property carry DocumentProperties metadata
' that reflection reads back.
Imports System
Imports System.ComponentModel

<DocumentProperties("Jordan Blake", "Chris Miller", LastEdit:="10/06/2009")> Public Class Document

    Public Property Text As String

    Public ReadOnly Property Length As Integer
        Get
            ' Text must be set first, since it is dereferenced directly.
            Return Me.Text.Length
        End Get
    End Property

    ''' <summary>
    ''' With no LastEdit argument, this instance keeps today's date as its default.
    ''' </summary>
    <DocumentProperties("Jordan Blake", "Sam Carter")> Public Property DocumentName As String

    Public Sub SaveDocument(ByVal fileName As String)

    End Sub

    Public Sub LoadDocument(ByVal fileName As String)

    End Sub

End Class
