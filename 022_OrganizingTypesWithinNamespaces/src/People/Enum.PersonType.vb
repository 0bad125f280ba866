' The two person categories, Work and Personal, stored by PersonInformation.
Namespace People
Public Enum PersonType
    Work
    Personal
End Enum
End Namespace
