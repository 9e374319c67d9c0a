' Stand-in for Microsoft Word (the Microsoft.Office.Interop.Word assembly), which this machine
' lacks. It has only the types and members telrera calls for the registration card. It keeps the
' text the program writes into each document, and when the program makes Word visible it saves
' every document's text to a text file in the temporary folder (one line per paragraph) and prints
' that file's path.
' The namespace Microsoft.Office.Interop.Word comes from the project's RootNamespace.

Public Class Application
    Private mDocuments As New Documents
    Private mVisible As Boolean

    Public ReadOnly Property Documents() As Documents
        Get
            Return mDocuments
        End Get
    End Property

    Public Property Visible() As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            If value Then
                Dim doc As Document
                For Each doc In mDocuments.Items
                    Console.WriteLine(doc.Save())
                Next
            End If
        End Set
    End Property
End Class

Public Class Documents
    Friend Items As New List(Of Document)

    Public Function Add() As Document
        Add = New Document
        Items.Add(Add)
    End Function
End Class

Public Class Document
    Private Shared mSaved As Integer
    Private mContent As New Range

    Public ReadOnly Property Content() As Range
        Get
            Return mContent
        End Get
    End Property

    ' Writes the text to a new file in the temporary folder and returns its path. As in Word, a
    ' vbCr in the text ends a paragraph.
    Friend Function Save() As String
        mSaved += 1
        Save = IO.Path.Combine(IO.Path.GetTempPath(), "Word_" & Now.ToString("yyyyMMdd_HHmmss") & "_" & mSaved & ".txt")
        IO.File.WriteAllText(Save, mContent.mText.Replace(vbCr, Environment.NewLine))
    End Function
End Class

Public Class Range
    Friend mText As String = ""

    Public Sub InsertAfter(ByVal Text As String)
        mText &= Text
    End Sub
End Class
