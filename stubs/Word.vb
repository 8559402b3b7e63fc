' Stand-in for Microsoft Word (the "Word.Application" that 印刷 > ワードに出力 creates with
' CreateObject and drives by late binding), which is not on these machines: only the members
' the report code calls. The templates are not here either, so a bookmark comes into being when
' it is first named. The document keeps each bookmark's text and field code, and the shapes and
' text boxes added, in order; when Word is made visible it writes them to a text file in the
' current directory named after the template (PC01.dot gives PC01.txt): one line per bookmark,
' then one line per shape with the bookmark it was anchored at.
Imports System.Runtime.InteropServices

Namespace Word

    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Documents As New Documents(Me)
        Public ReadOnly ActiveWindow As New Window

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                If value Then
                    For Each doc As Document In Documents.Items
                        doc.Write()
                    Next
                End If
            End Set
        End Property

        ''' <summary>
        ''' Does nothing with SaveChanges or the documents, unlike Word, which closes them and ends.
        ''' </summary>
        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly Items As New List(Of Document)
        Private ReadOnly app As Application

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add(ByVal Template As String) As Document
            Add = New Document(app, Template)
            Items.Add(Add)
        End Function
    End Class

    Public Class Window
        Public ReadOnly View As New View
    End Class

    Public Class View
        Public ShowFieldCodes As Boolean
    End Class

    Public Class Document
        Public ReadOnly PageSetup As PageSetup
        Public ReadOnly Fields As New Fields
        Public ReadOnly Shapes As New Shapes(Me)
        Private ReadOnly template As String
        Private ReadOnly marks As New Collection
        Friend Anchor As String

        Friend Sub New(ByVal app As Application, ByVal template As String)
            PageSetup = New PageSetup(app)
            Me.template = template
        End Sub

        Public Function Bookmarks(ByVal Name As String) As Bookmark
            If Not marks.Contains(Name) Then marks.Add(New Bookmark(Me, Name), Name)
            Return marks(Name)
        End Function

        Friend Sub Write()
            Dim lines As New List(Of String)
            For Each mark As Bookmark In marks
                lines.Add(mark.Name & vbTab & mark.Range.Line())
            Next
            For Each item As Shape In Shapes.Items
                lines.Add(item.Anchor & vbTab & item.Name & vbTab & item.TextFrame.TextRange.Line())
            Next
            IO.File.WriteAllLines(IO.Path.GetFileNameWithoutExtension(template.Replace("\"c, "/"c)) & ".txt", lines)
        End Sub
    End Class

    ''' <summary>A4 in points, with one-inch margins.</summary>
    Public Class PageSetup
        Public ReadOnly Application As Application
        Public ReadOnly PageWidth As Single = 595.3
        Public ReadOnly PageHeight As Single = 841.9
        Public ReadOnly LeftMargin As Single = 72
        Public ReadOnly RightMargin As Single = 72
        Public ReadOnly BottomMargin As Single = 72

        Friend Sub New(ByVal app As Application)
            Application = app
        End Sub
    End Class

    Public Class Bookmark
        Public ReadOnly Range As New Range
        Friend ReadOnly Name As String
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document, ByVal name As String)
            Me.doc = doc
            Me.Name = name
        End Sub

        ''' <summary>Shapes added after this are anchored at this bookmark.</summary>
        Public Sub [Select]()
            doc.Anchor = Name
        End Sub
    End Class

    Public Class Range
        Public Text As String
        Public ReadOnly ParagraphFormat As New ParagraphFormat
        ''' <summary>A range here never holds a table.</summary>
        Public ReadOnly Tables As New Collection
        Friend Field As String

        ''' <summary>The text on one line, then the field code, if any, in braces.</summary>
        Friend Function Line() As String
            Line = Replace(Replace(Text, vbCr, " "), vbLf, "")
            If Field IsNot Nothing Then Line = Line & vbTab & "{" & Field & "}"
        End Function
    End Class

    Public Class ParagraphFormat
        Public Alignment As Integer
    End Class

    Public Class Fields
        Public Sub Add(ByVal Range As Range, ByVal Type As Integer, ByVal Text As String, ByVal PreserveFormatting As Boolean)
            ' Keeps only Text, as the range's field code. Type and PreserveFormatting are ignored,
            ' and a second field on one range replaces the first, unlike Word.
            Range.Field = Text
        End Sub

        ''' <summary>
        ''' Empty, unlike Word, which recomputes each field's result.
        ''' </summary>
        Public Sub Update()
        End Sub
    End Class

    Public Class Shapes
        Friend ReadOnly Items As New List(Of Shape)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Shape
            Get
                Return Items(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Friend Function Add(ByVal kind As String) As Shape
            Add = New Shape(kind & " " & (Items.Count + 1), doc.Anchor)
            Items.Add(Add)
        End Function

        Public Function AddLine(ByVal BeginX As Single, ByVal BeginY As Single, ByVal EndX As Single, ByVal EndY As Single) As Shape
            Return Add("Line")
        End Function

        Public Function AddShape(ByVal Type As Integer, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Shape
            Return Add("AutoShape")
        End Function

        Public Function AddTextbox(ByVal Orientation As Integer, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Shape
            Return Add("Text Box")
        End Function

        Public Function BuildFreeform(ByVal EditingType As Integer, ByVal X1 As Single, ByVal Y1 As Single) As FreeformBuilder
            Return New FreeformBuilder(Me)
        End Function
    End Class

    Public Class FreeformBuilder
        Private ReadOnly shapes As Shapes

        Friend Sub New(ByVal shapes As Shapes)
            Me.shapes = shapes
        End Sub

        Public Sub AddNodes(ByVal SegmentType As Integer, ByVal EditingType As Integer, ByVal X1 As Single, ByVal Y1 As Single)
        End Sub

        Public Function ConvertToShape() As Shape
            Return shapes.Add("Freeform")
        End Function
    End Class

    Public Class Shape
        Public ReadOnly Name As String
        Public ReadOnly Line As New LineFormat
        Public ReadOnly Fill As New FillFormat
        Public ReadOnly TextFrame As New TextFrame
        Friend ReadOnly Anchor As String

        Friend Sub New(ByVal name As String, ByVal anchor As String)
            Me.Name = name
            Me.Anchor = anchor
        End Sub

        ''' <summary>
        ''' Unlike Word, this selects nothing and leaves the anchor alone, so later shapes stay at
        ''' the last bookmark selected.
        ''' </summary>
        Public Sub [Select]()
        End Sub
    End Class

    Public Class LineFormat
        Public DashStyle As Integer
        Public BeginArrowheadLength As Integer
        Public BeginArrowheadWidth As Integer
        Public BeginArrowheadStyle As Integer
        Public EndArrowheadLength As Integer
        Public EndArrowheadWidth As Integer
        Public EndArrowheadStyle As Integer
        Public Visible As Integer
    End Class

    Public Class FillFormat
        Public Transparency As Single
    End Class

    Public Class TextFrame
        Public ReadOnly TextRange As New Range
    End Class

End Namespace
