''' <summary>
''' Holds a contact record whose strings have fixed lengths of 15 and 12.
''' </summary>
Public Structure Contact
    <VBFixedString(15)> Public LastName As String
    <VBFixedString(12)> Public Email As String
End Structure
