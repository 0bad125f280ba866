''' <summary>
''' Implements IDocument, but Load and Save have empty bodies, so Content changes only through its
''' setter. InvoiceNumber and CalculateDiscount are public members that implement no interface.
''' </summary>
Public Class Invoice
    Implements IDocument

    Public Property Content As String Implements IDocument.Content

    Public Sub Load(fileName As String) Implements IDocument.Load

    End Sub


    Public Sub Save(fileName As String) Implements IDocument.Save

    End Sub

    Public Property InvoiceNumber As Integer

    Public Function CalculateDiscount(price As Decimal, percent As Single) As Decimal

    End Function

End Class
