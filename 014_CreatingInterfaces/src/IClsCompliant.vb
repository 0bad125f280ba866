''' <summary>
''' Contract with a Boolean method and an Integer property, each marked CLS-compliant so other .NET
''' languages can use them.
''' </summary>
<CLSCompliant(True)>
Public Interface IClsCompliant
    <CLSCompliant(True)>
    Function DoSomething() As Boolean

    <CLSCompliant(True)>
    Property Counter As Integer
End Interface
