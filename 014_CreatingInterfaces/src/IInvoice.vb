''' <summary>
''' Extends IDocument with an integer number property and a Decimal-returning function that takes a
''' price and a Single percent.
''' </summary>
Public Interface IInvoice
    Inherits IDocument

    Property InvoiceNumber As Integer
    Function CalculateDiscount(price As Decimal, percent As Single) As Decimal
End Interface
