' Defines an attribute for classes and properties that records an author, a reviewer and a
' last-edit string, all fixed at construction except LastEdit.
Imports System

<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property, AllowMultiple:=True, Inherited:=True)> _
Public Class DocumentPropertiesAttribute
    Inherits Attribute

    Protected _author As String
    Protected _reviewer As String

    Public Sub New(author As String, reviewer As String)
        _author = author
        _reviewer = reviewer
        ' Date.Today becomes a culture-formatted String; a named LastEdit argument is applied
        ' after the constructor and replaces it.
        _LastEdit = Date.Today
    End Sub

    Public Overridable ReadOnly Property Author() As String
        Get
            Return _author
        End Get

    End Property

    Public Overridable ReadOnly Property Reviewer() As String
        Get
            Return _reviewer
        End Get
    End Property

    Public Overridable Property LastEdit() As String
End Class
