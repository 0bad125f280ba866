Imports System.Collections.ObjectModel

''' <summary>
''' Represents a collection of Person objects.
''' ObservableCollection raises CollectionChanged, so bound lists update on add and remove.
''' </summary>
Public Class People
    Inherits ObservableCollection(Of Person)
End Class
