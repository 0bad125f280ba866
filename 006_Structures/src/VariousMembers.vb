''' <summary>
''' Auto layout lets the runtime order these fields, so the structure can't be marshaled to
''' unmanaged code.
''' </summary>
<System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Auto)>
Public Structure VariousMembers
    Public Property anInteger As Integer
    Public Property aByte As Byte
    Public Property aShort As Short

End Structure
