' Stand-in for Microsoft Word (Microsoft.Office.Interop.Word), a host program that can't be had
' here. It is not Word: it keeps each document's paragraphs, tables and pictures in order and
' writes the document as plain text to <temp folder>\DocumentN.txt, rewritten on every change.
' Only the members that the program calls are here.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
    End Enum

    Public Enum WdColor
        wdColorBlack = 0
        wdColorRed = 255
    End Enum

    Friend Interface IBlock
        Function ToText() As String
    End Interface

    <ProgId("Word.Application")>
    Public Class Application
        Public Visible As Boolean
        Public ReadOnly Documents As New Documents()
        Public ReadOnly Selection As New Selection()

        ''' <summary>
        ''' Does nothing here, while Word's Activate brings the Word window to the front.
        ''' </summary>
        Public Sub Activate()
        End Sub
    End Class

    Public Class Documents
        Private Shared count As Integer

        Public Function Add() As Document
            count += 1
            Return New Document("Document" & count)
        End Function
    End Class

    Public Class Selection
        ' Moves the insertion point; every insertion here goes to the end of the document.
        Public Sub [GoTo]()
        End Sub
    End Class

    Public Class Document
        Private ReadOnly FullName As String
        Public ReadOnly Content As Range
        Public ReadOnly Tables As Tables
        Public ReadOnly InlineShapes As InlineShapes
        Private ReadOnly section As New Section()
        Friend ReadOnly Blocks As New List(Of IBlock)

        Friend Sub New(ByVal docName As String)
            FullName = Path.Combine(Path.GetTempPath(), docName & ".txt")
            Content = New Range(Me, Nothing)
            Tables = New Tables(Me)
            InlineShapes = New InlineShapes(Me)
            Save()
        End Sub

        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                If index <> 1 Then Throw New ArgumentOutOfRangeException("index")
                Return section
            End Get
        End Property

        Friend Sub Insert(ByVal block As IBlock, ByVal after As IBlock)
            Dim at As Integer = Blocks.IndexOf(after)
            If at < 0 Then Blocks.Add(block) Else Blocks.Insert(at + 1, block)
            Save()
        End Sub

        Friend Function ToText() As String
            Dim lines As New List(Of String)
            For Each block As IBlock In Blocks
                lines.Add(block.ToText())
            Next
            Return String.Join(Environment.NewLine, lines.ToArray())
        End Function

        ''' <summary>
        ''' Every change rewrites the whole text file at once, whereas Word keeps changes in memory
        ''' until the document is saved.
        ''' </summary>
        Friend Sub Save()
            File.WriteAllText(FullName, ToText() & Environment.NewLine)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly doc As Document
        Friend ReadOnly Owner As IBlock
        Private value As String = ""
        ''' <summary>
        ''' Font values, like Alignment and Format, are stored but never reach the text file, so
        ''' bold, colour, name and size leave no trace, unlike Word, where they format the text.
        ''' </summary>
        Public ReadOnly Font As New Font()

        Friend Sub New(ByVal document As Document, ByVal block As IBlock)
            doc = document
            Owner = block
        End Sub

        Public Property Text() As String
            Get
                If Owner Is Nothing Then Return doc.ToText()
                Return value
            End Get
            Set(ByVal text As String)
                If Owner Is Nothing Then Throw New NotSupportedException("the whole document's text is not replaced here")
                value = text
                doc.Save()
            End Set
        End Property

        Public ReadOnly Property Paragraphs() As Paragraphs
            Get
                ' Gives all of the document's paragraphs whatever this range covers, whereas
                ' Word's Range.Paragraphs holds only the paragraphs within the range.
                Return New Paragraphs(doc)
            End Get
        End Property

        Public Sub InsertParagraphAfter()
            doc.Insert(New Paragraph(doc), Owner)
        End Sub
    End Class

    Public Class Font
        Public Bold As Boolean
        Public Name As String
        Public Size As Single
        Public Color As WdColor
    End Class

    Public Class ParagraphFormat
        Public SpaceAfter As Single
    End Class

    Public Class Paragraphs
        Private ReadOnly doc As Document

        Friend Sub New(ByVal document As Document)
            doc = document
        End Sub

        ' A new paragraph at the end of the document.
        Public Function Add() As Paragraph
            Dim para As New Paragraph(doc)
            doc.Insert(para, Nothing)
            Return para
        End Function

        ''' <summary>
        ''' When the document holds no paragraph this adds one; a Word document always holds at
        ''' least one paragraph, so Word's Last only reads.
        ''' </summary>
        Public ReadOnly Property Last() As Paragraph
            Get
                For i As Integer = doc.Blocks.Count - 1 To 0 Step -1
                    If TypeOf doc.Blocks(i) Is Paragraph Then Return doc.Blocks(i)
                Next
                Return Add()
            End Get
        End Property
    End Class

    Public Class Paragraph
        Implements IBlock
        Public ReadOnly Range As Range
        Public ReadOnly Format As New ParagraphFormat()
        Public Alignment As WdParagraphAlignment

        Friend Sub New(ByVal doc As Document)
            Range = New Range(doc, Me)
        End Sub

        Friend Function ToText() As String Implements IBlock.ToText
            Return Range.Text
        End Function
    End Class

    Public Class Tables
        Private ReadOnly doc As Document

        Friend Sub New(ByVal document As Document)
            doc = document
        End Sub

        ' The table takes the place just after the block that holds the range.
        Public Function Add(ByVal at As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            Dim tbl As New Table(doc, NumRows, NumColumns)
            doc.Insert(tbl, at.Owner)
            Return tbl
        End Function
    End Class

    Public Class Table
        Implements IBlock
        Private ReadOnly cells As Range(,)

        Friend Sub New(ByVal doc As Document, ByVal rows As Integer, ByVal columns As Integer)
            ReDim cells(rows - 1, columns - 1)
            For r As Integer = 0 To rows - 1
                For c As Integer = 0 To columns - 1
                    cells(r, c) = New Range(doc, Me)
                Next
            Next
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(cells(Row - 1, Column - 1))
        End Function

        Friend Function ToText() As String Implements IBlock.ToText
            Dim rows As New List(Of String)
            For r As Integer = 0 To cells.GetLength(0) - 1
                Dim row As New List(Of String)
                For c As Integer = 0 To cells.GetLength(1) - 1
                    row.Add(cells(r, c).Text)
                Next
                rows.Add("| " & String.Join(" | ", row.ToArray()) & " |")
            Next
            Return String.Join(Environment.NewLine, rows.ToArray())
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Range As Range

        Friend Sub New(ByVal cellRange As Range)
            Range = cellRange
        End Sub
    End Class

    Public Class InlineShapes
        Private ReadOnly doc As Document

        Friend Sub New(ByVal document As Document)
            doc = document
        End Sub

        ' Like Word, a missing picture file is an error.
        Public Function AddPicture(ByVal FileName As String, ByVal LinkToFile As Boolean, ByVal SaveWithDocument As Boolean) As InlineShape
            If Not File.Exists(FileName) Then Throw New FileNotFoundException("picture not found", FileName)
            Dim shape As New InlineShape(doc, FileName)
            doc.Insert(shape, Nothing)
            Return shape
        End Function
    End Class

    Public Class InlineShape
        Implements IBlock
        Private ReadOnly doc As Document
        Private ReadOnly file As String
        Private width As Single = 100
        Private height As Single = 100

        Friend Sub New(ByVal document As Document, ByVal fileName As String)
            doc = document
            file = fileName
        End Sub

        ' Percent of the picture's own width and height.
        Public Property ScaleWidth() As Single
            Get
                Return width
            End Get
            Set(ByVal percent As Single)
                width = percent
                doc.Save()
            End Set
        End Property

        Public Property ScaleHeight() As Single
            Get
                Return height
            End Get
            Set(ByVal percent As Single)
                height = percent
                doc.Save()
            End Set
        End Property

        Friend Function ToText() As String Implements IBlock.ToText
            Return "[图片 " & Path.GetFileName(file) & " " & width & "% x " & height & "%]"
        End Function
    End Class

    Public Class Section
        Private ReadOnly footer As New HeaderFooter()

        Public ReadOnly Property Footers(ByVal index As WdHeaderFooterIndex) As HeaderFooter
            Get
                Return footer
            End Get
        End Property
    End Class

    Public Class HeaderFooter
        Public ReadOnly PageNumbers As New PageNumbers()
    End Class

    Public Class PageNumbers
        ' Adds a page number field to the footer; a plain text document has no pages to number.
        Public Sub Add(ByVal PageNumberAlignment As Integer, ByVal FirstPage As Boolean)
        End Sub
    End Class

End Namespace
