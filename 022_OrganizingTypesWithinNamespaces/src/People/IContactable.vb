' Contract for types that report whether they hold an email address; Contact implements it.
Namespace People
Public Interface IContactable
    ReadOnly Property HasEmailAddress() As Boolean
End Interface
End Namespace
