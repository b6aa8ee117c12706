''' <summary>
''' Reads material data from the Access database Material.mdb in the application's startup folder,
''' loads lists of names into combo boxes, and turns tabulated properties into values for a given
''' plate thickness or temperature. The Read* and FindMatName functions return a 1-based name array
''' and set the matching *Num count, but they do not store the array in the *List field. A caller
''' must assign the array to that list before calling the matching FillCob* routine. Every query
''' opens and closes its own connection. Where a RadioButton is passed, Checked selects the 钢板 table
''' and unchecked selects 铝板.
''' </summary>
Module ModuleAccess

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '仅用于读取数据
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public MaterialList(100) As String
    Public MaterialNum As Integer
    ''' <summary>
    ''' MediaList and its count follow the same 1-based layout as MaterialList, with the count set
    ''' by ReadMediaName.
    ''' </summary>
    Public MediaList(100) As String
    Public MediaNum As Integer
    ''' <summary>
    ''' TubeNum is set by ReadTubeName, and the list follows the 1-based layout.
    ''' </summary>
    Public TubeList(100) As String
    Public TubeNum As Integer
    ''' <summary>
    ''' LsteelNum is set by ReadLsteelName, and the list follows the 1-based layout.
    ''' </summary>
    Public LsteelList(100) As String
    Public LsteelNum As Integer
    ''' <summary>
    ''' SteelIDNum is set by ReadSteelID, whose returned array has 201 slots, while this field holds
    ''' only 101.
    ''' </summary>
    Public SteelIDList(100) As String
    Public SteelIDNum As Integer

    ''''''''''填充函数

    ''''''''''''.钢板'''''''''''''''''''''''

    Public Sub FillCob(ByVal CobBox As ComboBox)
        ' Only FillCob blanks the text before reloading, so CheckCobBox will see an empty
        ' selection until the user picks one. The other fill routines keep whatever text was
        ' there.
        CobBox.Text = ""
        CobBox.Items.Clear()
        Dim i As Integer
        ' The loop starts at 1 to match the 1-based list. A count of 0 leaves the box empty.
        For i = 1 To MaterialNum
            CobBox.Items.Add(MaterialList(i))
        Next
    End Sub

    '''''''''''''换热管''''''''''''''''''''''''''''''
    Public Sub FillCobMedia(ByVal CobBox As ComboBox)
        ' Reloads the items but leaves the current Text untouched.
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To MediaNum
            CobBox.Items.Add(MediaList(i))
        Next
    End Sub

    ''' <summary>
    ''' Same pattern over TubeList and TubeNum.
    ''' </summary>
    Public Sub FillCobTube(ByVal CobBox As ComboBox)
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To TubeNum
            CobBox.Items.Add(TubeList(i))
        Next
    End Sub

    '''''''''''''''''''''''''''钢梁''''''''''''''''''''''''''''''''''''''''''''
    Public Sub FillCobLsteel(ByVal CobBox As ComboBox)
        ' Same pattern over LsteelList and LsteelNum.
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To LsteelNum
            CobBox.Items.Add(LsteelList(i))
        Next
    End Sub

    ''''''''''''''''''''''焊接接头系数：'''''''''''''''''''''''''
    Public Sub FillCobSteelID(ByVal CobBox As ComboBox)
        ' Same pattern over SteelIDList and SteelIDNum.
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To SteelIDNum
            CobBox.Items.Add(SteelIDList(i))
        Next
    End Sub

    ''''''''''''填充函数提醒函数

    Public Sub CheckCobBox(ByVal CobBox As ComboBox)
        ' Expects the box to hold at least one item: with an empty Items collection, Items(0)
        ' raises ArgumentOutOfRangeException after the message is shown.
        If CobBox.Text = "" Then
            MsgBox("您未选择材料，程序默认选择列表第一个材料！")
            CobBox.Text = CobBox.Items(0)
        End If
    End Sub


    '''''''''''确定铁板厚度查表！
    Public Function ChangeFeName(ByVal Table As String, ByVal MatOld As String, ByVal delt As Double) As String
        ' Finds the plate name whose thickness range in Table covers delt for category MatOld. If
        ' none does, it retries at fixed thicknesses in order: 60, then 40, 36 and 16.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        ConMat.Open()
        Dim i As Integer
        Dim str1 As String
        Dim drd As OleDb.OleDbDataReader
        Dim sqlstr As String
        ' The category is passed as a parameter, while delt is written into the SQL text through
        ' ToString. A row matches when 最小厚度 <= delt <= 最大厚度.
        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                    & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
        Dim cmd As New OleDb.OleDbCommand(sqlstr, ConMat)
        cmd.Parameters.AddWithValue("?", If(MatOld, ""))
        Dim str(100) As String
        drd = cmd.ExecuteReader()
        i = 1
        ' After the loop, i is one more than the number of rows read, so i = 1 means no row
        ' matched. str1 keeps the last row's name.
        While drd.Read()
            str(i) = drd.Item(0)
            i = i + 1
            str1 = str(i - 1)
        End While
        drd.Close()
        ' Fallback chain. For example, delt = 80 with no match retries at 60. If 60 finds rows,
        ' the last of them is returned and the deeper retries are skipped.
        If i = 1 Then
            delt = 60
            sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
            cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
            cmd.Parameters.AddWithValue("?", If(MatOld, ""))
            drd = cmd.ExecuteReader()
            i = 1
            While drd.Read()
                str(i) = drd.Item(0)
                i = i + 1
                str1 = str(i - 1)
            End While
            drd.Close()
            If i = 1 Then
                delt = 40
                sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                    & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
                cmd.Parameters.AddWithValue("?", If(MatOld, ""))
                drd = cmd.ExecuteReader()
                i = 1
                While drd.Read()
                    str(i) = drd.Item(0)
                    i = i + 1
                    str1 = str(i - 1)
                End While
                drd.Close()
                If i = 1 Then
                    delt = 36
                    sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                        & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                    cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
                    cmd.Parameters.AddWithValue("?", If(MatOld, ""))
                    drd = cmd.ExecuteReader()
                    i = 1
                    While drd.Read()
                        str(i) = drd.Item(0)
                        i = i + 1
                        str1 = str(i - 1)
                    End While
                    drd.Close()
                    If i = 1 Then
                        delt = 16
                        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                            & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                        cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
                        cmd.Parameters.AddWithValue("?", If(MatOld, ""))
                        drd = cmd.ExecuteReader()
                        i = 1
                        While drd.Read()
                            str(i) = drd.Item(0)
                            i = i + 1
                            str1 = str(i - 1)
                        End While
                        drd.Close()
                    End If
                End If
            End If
        End If
        ' If all five queries return nothing, str1 was never assigned and the function returns
        ' Nothing.
        ConMat.Close()
        ChangeFeName = str1
    End Function
    ''' <summary>
    ''' Same search as ChangeFeName, but the fallback thicknesses are 80, 10 and 4.5.
    ''' </summary>
    Public Function ChangeAlName(ByVal Table As String, ByVal MatOld As String, ByVal delt As Double) As String
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        ConMat.Open()
        Dim i As Integer
        Dim str1 As String
        Dim drd As OleDb.OleDbDataReader
        Dim sqlstr As String
        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                    & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
        Dim cmd As New OleDb.OleDbCommand(sqlstr, ConMat)
        cmd.Parameters.AddWithValue("?", If(MatOld, ""))
        Dim str(100) As String
        drd = cmd.ExecuteReader()
        i = 1
        While drd.Read()
            str(i) = drd.Item(0)
            i = i + 1
            str1 = str(i - 1)
        End While
        drd.Close()
        ' Retries run only while the previous query found no row, in the order 80, 10, 4.5.
        If i = 1 Then
            delt = 80
            sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
            cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
            cmd.Parameters.AddWithValue("?", If(MatOld, ""))
            drd = cmd.ExecuteReader()
            i = 1
            While drd.Read()
                str(i) = drd.Item(0)
                i = i + 1
                str1 = str(i - 1)
            End While
            drd.Close()
            If i = 1 Then
                delt = 10
                sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                    & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
                cmd.Parameters.AddWithValue("?", If(MatOld, ""))
                drd = cmd.ExecuteReader()
                i = 1
                While drd.Read()
                    str(i) = drd.Item(0)
                    i = i + 1
                    str1 = str(i - 1)
                End While
                drd.Close()
                If i = 1 Then
                    delt = 4.5
                    sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and " _
                        & "最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                    cmd = New OleDb.OleDbCommand(sqlstr, ConMat)
                    cmd.Parameters.AddWithValue("?", If(MatOld, ""))
                    drd = cmd.ExecuteReader()
                    i = 1
                    While drd.Read()
                        str(i) = drd.Item(0)
                        i = i + 1
                        str1 = str(i - 1)
                    End While
                    drd.Close()
                End If
            End If
        End If
        ConMat.Close()
        ' When several rows match, the last one read wins, exactly as in ChangeFeName.
        ChangeAlName = str1
    End Function

    ''' <summary>
    ''' Dispatches to the steel or aluminium search by the radio button, passing the matching table
    ''' name.
    ''' </summary>
    Public Function ChangeName(ByVal MatOld As String, ByVal delt As Double, ByVal RadioB As RadioButton) As String
        If RadioB.Checked Then
            ChangeName = ChangeFeName("钢板", MatOld, delt)
        Else
            ChangeName = ChangeAlName("铝板", MatOld, delt)
        End If
    End Function

    '''''''''''搜寻材料、规格

    Public Function FindMatName(ByVal Table As String, ByVal Title As String, ByVal standard As String)
        ' Returns the distinct values of column Title from Table for rows whose 标准 equals
        ' standard. It stores the row count in MaterialNum, which makes this an alternative to
        ' ReadMatName for filling MaterialList.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        ' Table and Title are joined into the SQL text as given, so they must be valid
        ' identifiers. Only the standard value is bound as a parameter.
        sqlstring = "select distinct " & Title & " from " & Table & " where 标准 = ?"
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Command.Parameters.AddWithValue("?", If(standard, ""))
        Dim io As Integer
        Dim D As OleDb.OleDbDataReader
        Dim str(100) As String
        D = Command.ExecuteReader()
        io = 1
        ' The array holds at most 100 names, at indexes 1 to 100. A 101st row raises
        ' IndexOutOfRangeException.
        While D.Read()
            str(io) = D.Item(0)
            io = io + 1
        End While

        ' io ends one past the last row filled, so subtracting 1 gives the count. No rows gives 0.
        MaterialNum = io - 1
        ConMat.Close()
        ' The function has no As clause, so the String array is returned as Object.
        FindMatName = str
    End Function

    ''''''''''ReadMatName:搜寻材料,对所有材料
    Public Function ReadMatName(ByVal Table As String, ByVal Title As String)
        ' Counts the non-null values of Title first, then reads exactly that many rows. The count
        ' is known before the read loop and goes into MaterialNum.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        Dim sqlstring1 As String
        sqlstring = "select " & Title & " from " & Table
        sqlstring1 = "select count(" & Title & ") from " & Table
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Dim Command1 As New OleDb.OleDbCommand(sqlstring1, ConMat)
        Dim D1 As OleDb.OleDbDataReader
        ' The count reader is closed before the second reader opens, because an OleDbConnection
        ' allows only one open data reader at a time.
        D1 = Command1.ExecuteReader()
        D1.Read()
        Dim totle As Integer
        totle = D1.Item(0)
        D1.Close()
        MaterialNum = totle
        Dim io As Integer
        Dim str(100) As String
        Dim D As OleDb.OleDbDataReader
        D = Command.ExecuteReader()
        ' The loop reads a fixed number of rows instead of testing Read's result. A count of 0
        ' returns an array with no entries.
        For io = 1 To totle
            D.Read()
            str(io) = D.Item(0)
        Next
        D.Close()
        ConMat.Close()
        ReadMatName = str
    End Function

    ' 搜寻换热管介质
    Public Function ReadMediaName(ByVal Table As String, ByVal Title As String)
        ' Same count-then-read pattern, storing the count in MediaNum.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        Dim sqlstring1 As String
        sqlstring = "select " & Title & " from " & Table
        sqlstring1 = "select count(" & Title & ") from " & Table
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Dim Command1 As New OleDb.OleDbCommand(sqlstring1, ConMat)
        Dim D1 As OleDb.OleDbDataReader
        D1 = Command1.ExecuteReader()
        D1.Read()
        Dim totle As Integer
        totle = D1.Item(0)
        D1.Close()
        MediaNum = totle
        Dim io As Integer
        Dim str(100) As String
        Dim D As OleDb.OleDbDataReader
        D = Command.ExecuteReader()
        For io = 1 To totle
            D.Read()
            str(io) = D.Item(0)
        Next
        D.Close()
        ConMat.Close()
        ReadMediaName = str
    End Function

    '''换热管材料
    Public Function ReadTubeName(ByVal Table As String, ByVal Title As String)
        ' Same count-then-read pattern, storing the count in TubeNum.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        Dim sqlstring1 As String
        sqlstring = "select " & Title & " from " & Table
        sqlstring1 = "select count(" & Title & ") from " & Table
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Dim Command1 As New OleDb.OleDbCommand(sqlstring1, ConMat)
        Dim D1 As OleDb.OleDbDataReader
        D1 = Command1.ExecuteReader()
        D1.Read()
        Dim totle As Integer
        totle = D1.Item(0)
        D1.Close()
        TubeNum = totle
        Dim io As Integer
        Dim str(100) As String
        Dim D As OleDb.OleDbDataReader
        D = Command.ExecuteReader()
        For io = 1 To totle
            D.Read()
            str(io) = D.Item(0)
        Next
        D.Close()
        ConMat.Close()
        ReadTubeName = str
    End Function

    '''''''''''工形钢材料
    Public Function ReadLsteelName(ByVal Table As String, ByVal Title As String)
        ' Same count-then-read pattern, storing the count in LsteelNum.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        Dim sqlstring1 As String
        sqlstring = "select " & Title & " from " & Table
        sqlstring1 = "select count(" & Title & ") from " & Table
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Dim Command1 As New OleDb.OleDbCommand(sqlstring1, ConMat)
        Dim D1 As OleDb.OleDbDataReader
        D1 = Command1.ExecuteReader()
        D1.Read()
        Dim totle As Integer
        totle = D1.Item(0)
        D1.Close()
        LsteelNum = totle
        Dim io As Integer
        Dim str(100) As String
        Dim D As OleDb.OleDbDataReader
        D = Command.ExecuteReader()
        For io = 1 To totle
            D.Read()
            str(io) = D.Item(0)
        Next
        D.Close()
        ConMat.Close()
        ReadLsteelName = str
    End Function

    '''''''''''''焊接接头系数:
    Public Function ReadSteelID(ByVal Table As String, ByVal Title As String)
        ' Same count-then-read pattern, storing the count in SteelIDNum.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        Dim sqlstring1 As String
        sqlstring = "select " & Title & " from " & Table
        sqlstring1 = "select count(" & Title & ") from " & Table
        ConMat.Open()
        Dim Command As New OleDb.OleDbCommand(sqlstring, ConMat)
        Dim Command1 As New OleDb.OleDbCommand(sqlstring1, ConMat)
        Dim D1 As OleDb.OleDbDataReader
        D1 = Command1.ExecuteReader()
        D1.Read()
        Dim totle As Integer
        totle = D1.Item(0)
        D1.Close()
        SteelIDNum = totle
        Dim io As Integer
        ' This array has 201 slots, so up to 200 entries fit, unlike the 100 of the other readers.
        Dim str(200) As String
        Dim D As OleDb.OleDbDataReader
        D = Command.ExecuteReader()
        For io = 1 To totle
            D.Read()
            str(io) = D.Item(0)
        Next
        D.Close()
        ConMat.Close()
        ReadSteelID = str
    End Function

    '''''''''''''''''''根据选择的钢板查表
    ''''ReadDataCons用以搜索各种情况下的许用应力----考虑标准！
    Public Function ReadDataCons(ByVal TitleSigT As String, ByVal TitleMaterial As String, ByVal Material As String, _
    ByVal Table As String, ByVal Standard As String)
        ' Returns the numeric column TitleSigT from the first row in Table whose TitleMaterial
        ' column equals Material and whose 标准 equals Standard. The two parameters are bound in
        ' that order, matching the order of the ? marks.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        sqlstring = "select " & TitleSigT & " from " & Table & " where " & TitleMaterial _
            & " = ? and 标准 = ?"
        ConMat.Open()
        Dim command1 As New OleDb.OleDbCommand(sqlstring, ConMat)
        command1.Parameters.AddWithValue("?", If(Material, ""))
        command1.Parameters.AddWithValue("?", If(Standard, ""))
        Dim D As OleDb.OleDbDataReader
        Dim values As Double
        D = command1.ExecuteReader()
        ' Finally closes the reader and connection even when no row matches or the cell is DBNull.
        ' In those cases D.Item(0) or its conversion to Double throws and the exception
        ' propagates.
        Try
            D.Read()
            values = D.Item(0)
        Finally
            D.Close()
            ConMat.Close()
        End Try
        ReadDataCons = values
    End Function

    ''''ReadData用以搜索各种情况下的许用应力
    Public Function ReadData(ByVal TitleSigT As String, ByVal TitleMaterial As String, ByVal Material As String, _
    ByVal Table As String)
        ' Same lookup as ReadDataCons but without the 标准 filter, so the first row matching the
        ' material is used.
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        sqlstring = "select " & TitleSigT & " from " & Table & " where " & TitleMaterial _
            & " = ?"
        ConMat.Open()
        Dim command1 As New OleDb.OleDbCommand(sqlstring, ConMat)
        command1.Parameters.AddWithValue("?", If(Material, ""))
        Dim D As OleDb.OleDbDataReader
        Dim values As Double
        D = command1.ExecuteReader()
        Try
            D.Read()
            values = D.Item(0)
        Finally
            D.Close()
            ConMat.Close()
        End Try
        ReadData = values
    End Function

    ''' <summary>
    ''' Same single-cell lookup as ReadData, but the cell is returned as a String, for text columns.
    ''' </summary>
    Public Function ReadString(ByVal TitleSigT As String, ByVal TitleMaterial As String, ByVal Material As String, _
    ByVal Table As String)
        Dim ConString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Material.mdb"
        Dim ConMat As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConString)
        Dim sqlstring As String
        sqlstring = "select " & TitleSigT & " from " & Table & " where " & TitleMaterial _
            & " = ?"
        ConMat.Open()
        Dim command1 As New OleDb.OleDbCommand(sqlstring, ConMat)
        command1.Parameters.AddWithValue("?", If(Material, ""))
        Dim D As OleDb.OleDbDataReader
        Dim values As String
        D = command1.ExecuteReader()
        Try
            D.Read()
            values = D.Item(0)
        Finally
            D.Close()
            ConMat.Close()
        End Try
        ReadString = values
    End Function

    ''''''''计算钢板在不同温度下的许用应力
    Public Function CalSigACons(ByVal CobBox As String, ByVal T As Double, ByVal Standard As String)
        ''计算温度功能：内插查表+外延!!!!
        Dim SigA(10) As Double
        ' Interpolates allowable stress at temperature T from seven columns taken at 20, 100, 150,
        ' 200, 250, 300 and 350, filtered by standard. Each column is fetched by its own
        ' ReadDataCons call and connection.
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        SigA(1) = ModuleAccess.ReadDataCons("许用应力20", "材料名称", CobBox, "钢板", Standard)
        SigA(2) = ModuleAccess.ReadDataCons("许用应力100", "材料名称", CobBox, "钢板", Standard)
        SigA(3) = ModuleAccess.ReadDataCons("许用应力150", "材料名称", CobBox, "钢板", Standard)
        SigA(4) = ModuleAccess.ReadDataCons("许用应力200", "材料名称", CobBox, "钢板", Standard)
        SigA(5) = ModuleAccess.ReadDataCons("许用应力250", "材料名称", CobBox, "钢板", Standard)
        SigA(6) = ModuleAccess.ReadDataCons("许用应力300", "材料名称", CobBox, "钢板", Standard)
        SigA(7) = ModuleAccess.ReadDataCons("许用应力350", "材料名称", CobBox, "钢板", Standard)
        t_init(1) = 20
        t_init(2) = 100
        t_init(3) = 150
        t_init(4) = 200
        t_init(5) = 250
        t_init(6) = 300
        t_init(7) = 350
        ' At or below 20 the 20-degree value is used unchanged. Above 350 a message is shown and
        ' EA stays 0, so the function returns 0.
        If T <= 20 Then
            EA = SigA(1)
        Else
            If T > 350 Then
                MsgBox("设计温度过高！", , "提示信息")
            Else
                ' Intervals are (t_init(j), t_init(j+1)], so exactly one matches for 20 < T <=
                ' 350. For example, T = 120 falls in j = 2 and gives SigA(2) + (SigA(3) - SigA(2))
                ' * 20 / 50.
                For j = 1 To 6
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = SigA(j) + ((SigA(j + 1) - SigA(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalSigACons = EA
    End Function

    ''' <summary>
    ''' Same seven-point interpolation as CalSigACons, but rows are selected by material name only,
    ''' through ReadData.
    ''' </summary>
    Public Function CalFeSigA(ByVal CobBox As String, ByVal T As Double)
        ''计算温度功能：内插查表+外延!!!!
        Dim SigA(10) As Double
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        SigA(1) = ModuleAccess.ReadData("许用应力20", "材料名称", CobBox, "钢板")
        SigA(2) = ModuleAccess.ReadData("许用应力100", "材料名称", CobBox, "钢板")
        SigA(3) = ModuleAccess.ReadData("许用应力150", "材料名称", CobBox, "钢板")
        SigA(4) = ModuleAccess.ReadData("许用应力200", "材料名称", CobBox, "钢板")
        SigA(5) = ModuleAccess.ReadData("许用应力250", "材料名称", CobBox, "钢板")
        SigA(6) = ModuleAccess.ReadData("许用应力300", "材料名称", CobBox, "钢板")
        SigA(7) = ModuleAccess.ReadData("许用应力350", "材料名称", CobBox, "钢板")
        t_init(1) = 20
        t_init(2) = 100
        t_init(3) = 150
        t_init(4) = 200
        t_init(5) = 250
        t_init(6) = 300
        t_init(7) = 350
        If T <= 20 Then
            EA = SigA(1)
        Else
            ' Above 350 the result is 0 after the warning, as in CalSigACons.
            If T > 350 Then
                MsgBox("设计温度过高！", , "提示信息")
            Else
                For j = 1 To 6
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = SigA(j) + ((SigA(j + 1) - SigA(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalFeSigA = EA
    End Function
    ''''''''计算铝板在不同温度下的许用应力
    Public Function CalAlSigA(ByVal CobBox As String, ByVal T As Double)
        ''计算温度功能：内插查表+外延!!!!
        Dim SigA(10) As Double
        ' Aluminium allowable stress, interpolated over five points: 20, 65, 100, 150 and 200.
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        SigA(1) = ModuleAccess.ReadData("许用应力20", "材料名称", CobBox, "铝板")
        SigA(2) = ModuleAccess.ReadData("许用应力65", "材料名称", CobBox, "铝板")
        SigA(3) = ModuleAccess.ReadData("许用应力100", "材料名称", CobBox, "铝板")
        SigA(4) = ModuleAccess.ReadData("许用应力150", "材料名称", CobBox, "铝板")
        SigA(5) = ModuleAccess.ReadData("许用应力200", "材料名称", CobBox, "铝板")
        t_init(1) = 20
        t_init(2) = 65
        t_init(3) = 100
        t_init(4) = 150
        t_init(5) = 200
        ' T at or below 20 takes the 20-degree value. Above 200 the warning is shown and 0 is
        ' returned.
        If T <= 20 Then
            EA = SigA(1)
        Else
            If T > 200 Then
                MsgBox("设计温度过高！", , "提示信息")
            Else
                ' For example, T = 80 lies in (65, 100], so j = 2 and EA = SigA(2) + (SigA(3) -
                ' SigA(2)) * 15 / 35.
                For j = 1 To 4
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = SigA(j) + ((SigA(j + 1) - SigA(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalAlSigA = EA
    End Function
    ''''''''''''''''''计算最终的SigA
    Public Function CalSigA(ByVal CobBox As String, ByVal T As Double, ByVal RadioB As RadioButton)
        ' Chooses steel or aluminium allowable stress by the radio button. Steel uses the lookup
        ' without a standard filter.
        If RadioB.Checked Then
            CalSigA = CalFeSigA(CobBox, T)
        Else
            CalSigA = CalAlSigA(CobBox, T)
        End If
    End Function

    ''' <summary>
    ''' Interpolates elastic modulus over five steel points, 20 to 250, filtered by standard.
    ''' </summary>
    Public Function CalECons(ByVal CobBox As String, ByVal T As Double, ByVal Standard As String)
        ''计算温度功能：内插查表+外延!!!!
        Dim E(10) As Double
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        E(1) = ModuleAccess.ReadDataCons("弹性模量20", "材料名称", CobBox, "钢板", Standard)
        E(2) = ModuleAccess.ReadDataCons("弹性模量100", "材料名称", CobBox, "钢板", Standard)
        E(3) = ModuleAccess.ReadDataCons("弹性模量150", "材料名称", CobBox, "钢板", Standard)
        E(4) = ModuleAccess.ReadDataCons("弹性模量200", "材料名称", CobBox, "钢板", Standard)
        E(5) = ModuleAccess.ReadDataCons("弹性模量250", "材料名称", CobBox, "钢板", Standard)
        t_init(1) = 20
        t_init(2) = 100
        t_init(3) = 150
        t_init(4) = 200
        t_init(5) = 250
        ' Unlike the stress functions, temperatures above 250 are clamped to the 250 value with no
        ' warning, so a nonzero result is always produced.
        If T <= 20 Then
            EA = E(1)
        Else
            If T > 250 Then
                EA = E(5)
            Else
                ' For example, T = 175 lies in (150, 200], so j = 3 and EA = E(3) + (E(4) - E(3))
                ' * 25 / 50.
                For j = 1 To 4
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = E(j) + ((E(j + 1) - E(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalECons = EA
    End Function

    ''' <summary>
    ''' Same five-point modulus interpolation as CalECons, without the standard filter.
    ''' </summary>
    Public Function CalFeE(ByVal CobBox As String, ByVal T As Double)
        ''计算温度功能：内插查表+外延!!!!
        Dim E(10) As Double
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        E(1) = ModuleAccess.ReadData("弹性模量20", "材料名称", CobBox, "钢板")
        E(2) = ModuleAccess.ReadData("弹性模量100", "材料名称", CobBox, "钢板")
        E(3) = ModuleAccess.ReadData("弹性模量150", "材料名称", CobBox, "钢板")
        E(4) = ModuleAccess.ReadData("弹性模量200", "材料名称", CobBox, "钢板")
        E(5) = ModuleAccess.ReadData("弹性模量250", "材料名称", CobBox, "钢板")
        t_init(1) = 20
        t_init(2) = 100
        t_init(3) = 150
        t_init(4) = 200
        t_init(5) = 250
        If T <= 20 Then
            EA = E(1)
        Else
            If T > 250 Then
                EA = E(5)
            Else
                For j = 1 To 4
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = E(j) + ((E(j + 1) - E(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalFeE = EA
    End Function
    ''' <summary>
    ''' Aluminium modulus uses eight points starting at 25 rather than 20: 25, 50, 100, 125, 150,
    ''' 175, 200 and 250.
    ''' </summary>
    Public Function CalAlE(ByVal CobBox As String, ByVal T As Double)
        ''计算温度功能：内插查表+外延!!!!
        Dim E(10) As Double
        Dim t_init(10) As Double
        Dim j As Integer
        Dim EA As Double
        E(1) = ModuleAccess.ReadData("弹性模量25", "材料名称", CobBox, "铝板")
        E(2) = ModuleAccess.ReadData("弹性模量50", "材料名称", CobBox, "铝板")
        E(3) = ModuleAccess.ReadData("弹性模量100", "材料名称", CobBox, "铝板")
        E(4) = ModuleAccess.ReadData("弹性模量125", "材料名称", CobBox, "铝板")
        E(5) = ModuleAccess.ReadData("弹性模量150", "材料名称", CobBox, "铝板")
        E(6) = ModuleAccess.ReadData("弹性模量175", "材料名称", CobBox, "铝板")
        E(7) = ModuleAccess.ReadData("弹性模量200", "材料名称", CobBox, "铝板")
        E(8) = ModuleAccess.ReadData("弹性模量250", "材料名称", CobBox, "铝板")
        t_init(1) = 25
        t_init(2) = 50
        t_init(3) = 100
        t_init(4) = 125
        t_init(5) = 150
        t_init(6) = 175
        t_init(7) = 200
        t_init(8) = 250
        ' Below or at 25 the result is E(1), and above 250 it is clamped to E(8).
        If T <= 25 Then
            EA = E(1)
        Else
            If T > 250 Then
                EA = E(8)
            Else
                ' For example, T = 110 lies in (100, 125], so j = 3 and EA = E(3) + (E(4) - E(3))
                ' * 10 / 25.
                For j = 1 To 7
                    If T > t_init(j) And T <= t_init(j + 1) Then
                        EA = E(j) + ((E(j + 1) - E(j)) * (T - t_init(j))) / (t_init(j + 1) - t_init(j))
                    End If
                Next
            End If
        End If
        CalAlE = EA
    End Function

    ''' <summary>
    ''' Chooses steel or aluminium modulus by the radio button, with the same table selection as
    ''' CalSigA.
    ''' </summary>
    Public Function CalE(ByVal CobBox As String, ByVal T As Double, ByVal RadioB As RadioButton)
        If RadioB.Checked Then
            CalE = CalFeE(CobBox, T)
        Else
            CalE = CalAlE(CobBox, T)
        End If
    End Function


    '计算密度
    Public Function CalFeRou(ByVal CobBox As String)
        ' Density is read directly with no temperature dependence. It comes from the first row of
        ' 钢板 that matches the name.
        CalFeRou = ModuleAccess.ReadData("密度", "材料名称", CobBox, "钢板")
    End Function
    ''' <summary>
    ''' The aluminium counterpart reads 密度 from 铝板.
    ''' </summary>
    Public Function CalAlRou(ByVal CobBox As String)
        CalAlRou = ModuleAccess.ReadData("密度", "材料名称", CobBox, "铝板")
    End Function
    ''' <summary>
    ''' Dispatches on the radio button in the same way as CalSigA and CalE.
    ''' </summary>
    Public Function CalRou(ByVal CobBox As String, ByVal RadioB As RadioButton)
        If RadioB.Checked Then
            CalRou = CalFeRou(CobBox)
        Else
            CalRou = CalAlRou(CobBox)
        End If
    End Function

    ''' <summary>
    ''' Reads the 厚度负偏差 column for the chosen material from the table selected by the radio button.
    ''' </summary>
    Public Function CalC2(ByVal CobBox As String, ByVal RadioB As RadioButton)
        If RadioB.Checked Then
            CalC2 = ModuleAccess.ReadData("厚度负偏差", "材料名称", CobBox, "钢板")
        Else
            CalC2 = ModuleAccess.ReadData("厚度负偏差", "材料名称", CobBox, "铝板")
        End If
    End Function

    ''' <summary>
    ''' Reads the 屈服强度 column for the chosen material. Like the other ReadData-based helpers, a
    ''' missing material raises an exception from ReadData.
    ''' </summary>
    Public Function CalReL(ByVal CobBox As String, ByVal RadioB As RadioButton)
        If RadioB.Checked Then
            CalReL = ModuleAccess.ReadData("屈服强度", "材料名称", CobBox, "钢板")
        Else
            CalReL = ModuleAccess.ReadData("屈服强度", "材料名称", CobBox, "铝板")
        End If
    End Function



End Module
