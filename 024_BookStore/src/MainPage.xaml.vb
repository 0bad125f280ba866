' Loads a list of books from an XML file in isolated storage into an observable collection that
' becomes the page's data context, lets the user delete and insert grid rows with keys, and writes
' the whole collection back to the same file on Save. If loading fails for any reason, a single
' placeholder book is shown instead. A flag set when a grid edit begins and cleared when a row
' edit ends keeps Delete and Insert from acting while a cell is being edited.
Imports System.Collections.ObjectModel
Imports System.Linq
Imports System.IO.IsolatedStorage
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Xml.Linq

Public Class MainPage
    Inherits UserControl

    ''' <summary>
    ''' Assigned in the Loaded handler; saving and the key handler both use it.
    ''' </summary>
    Private MyBooks As BooksCollection
    Private isEditing As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Function CreateData() As BooksCollection

        Dim NewBook As New Book
        NewBook.ISBN = ("0000000")

        Return New BooksCollection From {NewBook}

    End Function

    ''' <summary>
    ''' Any failure, such as a missing file, malformed XML or an unparsable date, falls back to the
    ''' one-book placeholder list.
    ''' </summary>
    Private Function GetBooks() As BooksCollection

        Try
            Dim doc As XDocument
            Using store As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForApplication()
                Using data As IsolatedStorageFileStream = store.OpenFile("Books.xml", IO.FileMode.Open)
                    doc = XDocument.Load(data)
                End Using
            End Using

            ' A Book element without a DatePublished attribute gives Nothing, which DateTime.Parse
            ' rejects, so the whole load falls back.
            Dim query = From bookElement In doc...<Book>
            Select New Book() With _
                                {.Author = bookElement.@Author, _
                                    .Title = bookElement.@Title, _
                                    .DatePublished = DateTime.Parse(bookElement.@DatePublished), _
                                         .ISBN = bookElement.@ISBN}


            ' The query is deferred, so parsing runs while this constructor enumerates it, still
            ' inside the Try.
            Return New BooksCollection(query)

        Catch ex As Exception

            Return CreateData()

        End Try

    End Function

    Private Sub MainPage_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        MyBooks = GetBooks()
        Me.DataContext = MyBooks
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles SaveButton.Click
        ' The date is written with the current culture's format, which GetBooks reads back with
        ' DateTime.Parse.
        Dim Books = <?xml version="1.0" encoding="utf-8"?>
                    <Books>
                        <%= From b In MyBooks Select <Book Author=<%= b.Author %> Title=<%= b.Title %> ISBN=<%= b.ISBN %> DatePublished=<%= b.DatePublished.ToString %>/> %>
                    </Books>
        Using store As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForApplication()
            ' FileMode.Create replaces any earlier file, so the saved file always holds exactly
            ' the current collection.
            Using data As IsolatedStorageFileStream = store.OpenFile("Books.xml", IO.FileMode.Create)
                Books.Save(data)
            End Using
        End Using

    End Sub

    Private Sub BooksGrid_BeginningEdit(ByVal sender As Object, ByVal e As System.Windows.Controls.DataGridBeginningEditEventArgs) Handles BooksGrid.BeginningEdit
        isEditing = True
    End Sub
    Private Sub BooksGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles BooksGrid.KeyDown
        If isEditing = False Then
            If e.Key = Key.Delete Then
                If BooksGrid.SelectedItem IsNot Nothing Then
                    MyBooks.Remove(BooksGrid.SelectedItem)
                End If
            ElseIf e.Key = Key.Insert Then
                Dim newBk As New Book
                newBk.DatePublished = Today
                ' IndexOf returns -1 when no row is selected, so the new book goes first; with row
                ' 2 selected it goes at index 3. The new book is then selected for editing.
                Dim CurrentIndex As Integer = MyBooks.IndexOf(BooksGrid.SelectedItem)
                MyBooks.Insert(CurrentIndex + 1, newBk)
                BooksGrid.SelectedIndex = CurrentIndex + 1
                BooksGrid.BeginEdit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This fires whether the row edit is committed or cancelled, so key handling resumes either
    ''' way.
    ''' </summary>
    Private Sub BooksGrid_RowEditEnding(ByVal sender As Object, ByVal e As System.Windows.Controls.DataGridRowEditEndingEventArgs) Handles BooksGrid.RowEditEnding
        isEditing = False
    End Sub

End Class

Public Class Book

    Public Property Title As String
    Public Property Author As String
    Public Property DatePublished As Date
    Public Property ISBN As String

End Class

Public Class BooksCollection
    Inherits ObservableCollection(Of Book)

    ''' <summary>
    ''' Copies the source in its given order, enumerating it only once.
    ''' </summary>
    Public Sub New(ByVal source As IEnumerable(Of Book))

        For Each item In source

            Me.Add(item)

        Next

    End Sub
    Public Sub New()
        MyBase.New()
    End Sub

End Class
