Partial Module ModuleWord
    ''****************插入一段文字：加粗、不加粗、红色*******************
    Private Function InsertText(ByVal Text As String, ByVal Bold As Boolean, ByVal Color As Word.WdColor, ByVal ReportDoc As Word.Document) As Word.Paragraph
        ' Each call appends a paragraph, fills and formats its range, then adds a paragraph mark
        ' after it so the next insertion starts in a fresh paragraph. The paragraph is returned so
        ' that InsertPicBMP and ParaTable can centre it after the left alignment set here.
        Dim MyPara As Word.Paragraph = ReportDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = Text
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = Bold
        MyPara.Range.Font.Name = "宋体"
        MyPara.Range.Font.Size = 12
        MyPara.Range.Font.Color = Color
        MyPara.Format.SpaceAfter = 6
        MyPara.Range.InsertParagraphAfter()
        Return MyPara
    End Function

    Sub InsertTextBold(ByVal Text As String, ByVal ReportDoc As Word.Document)
        InsertText(Text, True, Word.WdColor.wdColorBlack, ReportDoc)
    End Sub

    Sub InsertTextNotB(ByVal Text As String, ByVal ReportDoc As Word.Document)
        InsertText(Text, False, Word.WdColor.wdColorBlack, ReportDoc)
    End Sub

    Sub InsertTextRedB(ByVal Text As String, ByVal ReportDoc As Word.Document)
        InsertText(Text, True, Word.WdColor.wdColorRed, ReportDoc)
    End Sub

    Sub InsertTextRed(ByVal Text As String, ByVal ReportDoc As Word.Document)
        InsertText(Text, True, Word.WdColor.wdColorRed, ReportDoc)
    End Sub

    ''****************恢复黑色字体*******************
    Sub RecoverBlack(ByVal ReportDoc As Word.Document)
        ' Sets the colour of the document's last paragraph, which is where the next insertion
        ' lands, so that text following red text is black again.
        ReportDoc.Content.Paragraphs.Last.Range.Font.Color = Word.WdColor.wdColorBlack
    End Sub

    ''****************插入空段落*******************
    Sub InsertEnter(ByVal ReportDoc As Word.Document)
        ' Adds a paragraph and then a paragraph mark after it, which leaves one empty line in the
        ' document.
        ReportDoc.Content.Paragraphs.Add().Range.InsertParagraphAfter()
    End Sub

    ''****************插入图片 Folder\PicName.bmp，按比例缩放，图名在下*******************
    Sub InsertPicBMP(ByVal Caption As String, ByVal Folder As String, ByVal PicName As String, ByVal ReportDoc As Word.Document, ByVal Scale As Double)
        ' LinkToFile False with SaveWithDocument True embeds the picture rather than linking it;
        ' Folder "Work" and PicName "Lcr" open Work\Lcr.bmp.
        Dim GetBMP As Word.InlineShape = ReportDoc.InlineShapes.AddPicture(Folder & "\" & PicName & ".bmp", False, True)
        ' Scale is a fraction turned into Word's percent, so 0.5 sets both width and height to 50
        ' and keeps the picture's proportions.
        GetBMP.ScaleWidth = Scale * 100
        GetBMP.ScaleHeight = Scale * 100
        ' The caption comes after the picture as a plain black paragraph, centred here after
        ' InsertText aligned it left.
        InsertText(Caption, False, Word.WdColor.wdColorBlack, ReportDoc).Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
    End Sub

    ''****************插入数据表：表名，Title(i) 与 Value(i)，i = 1 To Num*******************
    Sub ParaTable(ByVal TableName As String, ByVal Title() As String, ByVal Value() As String, ByVal Num As Integer, ByVal ReportDoc As Word.Document, ByVal WordApp As Word.Application)
        ' The bold title is centred, and the table then goes at the last paragraph, which is the
        ' empty one InsertText left after the title.
        InsertText(TableName, True, Word.WdColor.wdColorBlack, ReportDoc).Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        Dim objTable As Word.Table = ReportDoc.Tables.Add(ReportDoc.Content.Paragraphs.Last.Range, Num, 2)
        ' Title and Value are read from index 1, so both arrays need at least Num + 1 elements and
        ' element 0 is never used; Num = 3 fills rows 1 to 3 from Title(1) to Title(3).
        For i As Integer = 1 To Num
            objTable.Cell(i, 1).Range.Text = Title(i)
            objTable.Cell(i, 2).Range.Text = Value(i)
        Next
        WordApp.Selection.GoTo()
    End Sub
End Module
