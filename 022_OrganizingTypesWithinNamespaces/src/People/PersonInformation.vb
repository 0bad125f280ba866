' Value type pairing a category with an email flag; unlike IContactable, the flag is settable.
Namespace People
Public Structure PersonInformation
    Public Property PersonCategory As PersonType
    Public Property HasEmailAddress() As Boolean
End Structure
End Namespace
