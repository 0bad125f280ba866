' Declares an empty marker class and two empty attributes for classes and methods that differ only
' in inheritance.
Imports System

<Serializable, CLSCompliant(True)> Public Class Person

End Class

''' <summary>
''' Inherited:=False keeps this attribute off derived classes and overriding methods in inherited
''' lookups.
''' </summary>
<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Method, Inherited:=False)> _
Public Class FirstAttribute
    Inherits Attribute

End Class

<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Method)> _
Public Class SecondAttribute
    Inherits Attribute

End Class
