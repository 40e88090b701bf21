' Deletes ingredient rows from comma-separated data files, reads the settings line, resets the
' main screen and fills the food-database category trees. The two delete routines follow the same
' order: ask the user to confirm, make a first pass to check that the Id still exists, make a
' second pass to collect every other row into one string, overwrite the file, then send the
' matching image to the recycle bin and reload the lists. They use legacy file numbers 1, 2 and 3
' together with module-level state such as Dir, File, File6, StrBuff and the Config values.
' ShikiGamen refreshes the settings before it reloads the item and ingredient lists.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Partial Module Module1

    ''' <summary>
    ''' Removes every row whose field 0 equals Id exactly from File. Each kept row is rebuilt from
    ''' fields 0–37 with "削除厳禁" appended as field 38. So a 39-field row written earlier in this
    ''' format comes back unchanged, and any fields past 38 are dropped. A row with fewer than 38
    ''' fields throws, and the catch exits before the file is rewritten.
    ''' </summary>
    Public Sub GenSakujo(Id As String)

        ' Left untyped under Option Strict Off and compared with vbOK, so only the OK button
        ' continues.
        Dim Answer
        Dim Found As String
        Dim newfile As String
        Dim splitrecord As String()
        Dim IngImage As String = ""
        Answer = MsgBox("削除してもよろしいですか？" & vbNewLine & vbNewLine & "削除すると、削除した原材料が、登録済の製品、自家製原材料に使用されている場合、それらの原価や熱量が正確に計算できなくなります。", vbOKCancel, "削除の確認")
        If Answer = vbOK Then
            ' The folder is created if it is missing, but nothing is deleted unless File itself
            ' exists.
            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If

            newfile = ""
            Found = ""

            If My.Computer.FileSystem.FileExists(File) Then '存在チェック（または、エラー処理）（ファイル）
                'ここから存在チェック処理
                Try
                    ' The first pass only sets the flag. Exit Sub inside the Try still runs
                    ' Finally, so file 3 is closed on the "already deleted" path too.
                    FileOpen(3, File, OpenMode.Input)
                    Do While Not EOF(3)
                        splitrecord = Split(LineInput(3), ",")
                        ' Duplicate Ids just set the same flag. The second pass drops all of them,
                        ' and IngImage keeps the path built from the last match.
                        If splitrecord(0) = Id Then
                            Found = "a"
                        End If
                    Loop
                    If Not Found = "a" Then
                        MsgBox("処理しようとしているデータはすでに削除されています。", vbOKOnly, "お知らせ")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(3)
                End Try
                'ここまで存在チェック処理
                Try
                    ' The whole surviving file builds up in newfile in memory. An error in this
                    ' pass exits before the file is opened for Output, so the file on disk is
                    ' untouched.
                    FileOpen(1, File, OpenMode.Input)
                    Do While Not EOF(1)
                        'Shift JIS
                        StrBuff = LineInput(1)
                        splitrecord = Split(StrBuff, ",")
                        If Not splitrecord(0) = Id Then
                            newfile &= splitrecord(0) & "," & splitrecord(1) & "," & splitrecord(2) & "," & splitrecord(3) & "," & splitrecord(4) & "," & splitrecord(5) & "," & splitrecord(6) & "," & splitrecord(7) & "," & splitrecord(8) & "," & splitrecord(9) & "," & splitrecord(10) &
                            "," & splitrecord(11) & "," & splitrecord(12) & "," & splitrecord(13) & "," & splitrecord(14) & "," & splitrecord(15) & "," & splitrecord(16) & "," & splitrecord(17) & "," & splitrecord(18) & "," & splitrecord(19) & "," & splitrecord(20) &
                            "," & splitrecord(21) & "," & splitrecord(22) & "," & splitrecord(23) & "," & splitrecord(24) & "," & splitrecord(25) & "," & splitrecord(26) & "," & splitrecord(27) & "," & splitrecord(28) & "," & splitrecord(29) & "," & splitrecord(30) &
                            "," & splitrecord(31) & "," & splitrecord(32) & "," & splitrecord(33) & "," & splitrecord(34) & "," & splitrecord(35) & "," & splitrecord(36) & "," & splitrecord(37) & ",削除厳禁" & vbNewLine
                        Else
                            ' The image file name is the Id followed directly by field 9. It is sent
                            ' to the recycle bin once the data file has been rewritten.
                            IngImage = Dir & "\IngImage\" & splitrecord(0) & splitrecord(9)
                        End If
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(1)
                End Try
                Try
                    ' Output mode replaces the whole file with newfile. If every row matched Id,
                    ' newfile stays empty and the file is left empty.
                    FileOpen(2, File, OpenMode.Output)
                    ' No separator is added here because each rebuilt row already ends with
                    ' vbNewLine.
                    Print(2, newfile)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(2)
                End Try
                ' The image is deleted only after the rewrite succeeds, because a failed write
                ' exits first. Passing UICancelOption.DoNothing means cancelling the recycle-bin
                ' dialog does not throw.
                If My.Computer.FileSystem.FileExists(IngImage) Then
                    My.Computer.FileSystem.DeleteFile(IngImage, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                End If
                Try
                    ' Called with the deleted Id after it has already gone from File. The browser
                    ' is then cleared so the deleted item's page no longer shows.
                    JikaGenKeisan_WhenGenChanged(Id)
                    Form1.WebBrowser1.Navigate("")
                    MsgBox("削除しました。", vbOKOnly + vbInformation, "お知らせ")
                    Dim ListBox2Temp As String
                    ' The ListBox2 selection is saved before Genzairyo_Load reloads the lists and
                    ' is put back afterwards, so the user keeps their place.
                    ListBox2Temp = Form1.ListBox2.SelectedItem
                    Genzairyo_Load()
                    Form1.ListBox2.SelectedItem = ListBox2Temp
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End If


        End If

    End Sub

    ''' <summary>
    ''' Same delete sequence as GenSakujo, but on File6 with 43 kept fields plus the marker. It does
    ''' not call JikaGenKeisan_WhenGenChanged, and it restores the ListBox1 selection instead. The
    ''' success message and the reload sit in separate Try blocks, so a reload error is reported
    ''' after "削除しました" has already shown.
    ''' </summary>
    Public Sub JikaGenSakujo(Id As String)

        Dim Answer
        Dim Found As String
        Dim newfile As String
        Dim splitrecord As String()
        Dim IngImage As String = ""
        Answer = MsgBox("削除してもよろしいですか？" & vbNewLine & vbNewLine & "削除すると、削除した自家製原材料が、登録済の製品に使用されている場合、その原価や熱量が正確に計算できなくなります。", vbOKCancel, "削除の確認")
        If Answer = vbOK Then
            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If

            newfile = ""
            Found = ""

            If My.Computer.FileSystem.FileExists(File6) Then '存在チェック（または、エラー処理）（ファイル）
                'ここから存在チェック処理
                Try
                    FileOpen(3, File6, OpenMode.Input)
                    Do While Not EOF(3)
                        splitrecord = Split(LineInput(3), ",")
                        If splitrecord(0) = Id Then
                            Found = "a"
                        End If
                    Loop
                    If Not Found = "a" Then
                        MsgBox("処理しようとしているデータはすでに削除されています。", vbOKOnly, "お知らせ")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(3)
                End Try
                'ここまで存在チェック処理
                Try
                    FileOpen(1, File6, OpenMode.Input)
                    Do While Not EOF(1)
                        'Shift JIS
                        StrBuff = LineInput(1)
                        splitrecord = Split(StrBuff, ",")
                        If Not splitrecord(0) = Id Then
                            ' Rows need at least 43 fields (indices 0–42). A row written earlier
                            ' in this format has 44 fields, with the marker at index 43, and is
                            ' rebuilt unchanged.
                            newfile &= splitrecord(0) & "," & splitrecord(1) & "," & splitrecord(2) & "," & splitrecord(3) & "," & splitrecord(4) & "," & splitrecord(5) & "," & splitrecord(6) & "," & splitrecord(7) & "," & splitrecord(8) & "," & splitrecord(9) & "," & splitrecord(10) &
                             "," & splitrecord(11) & "," & splitrecord(12) & "," & splitrecord(13) & "," & splitrecord(14) & "," & splitrecord(15) & "," & splitrecord(16) & "," & splitrecord(17) & "," & splitrecord(18) & "," & splitrecord(19) & "," & splitrecord(20) &
                             "," & splitrecord(21) & "," & splitrecord(22) & "," & splitrecord(23) & "," & splitrecord(24) & "," & splitrecord(25) & "," & splitrecord(26) & "," & splitrecord(27) & "," & splitrecord(28) & "," & splitrecord(29) & "," & splitrecord(30) &
                             "," & splitrecord(31) & "," & splitrecord(32) & "," & splitrecord(33) & "," & splitrecord(34) & "," & splitrecord(35) & "," & splitrecord(36) & "," & splitrecord(37) & "," & splitrecord(38) & "," & splitrecord(39) & "," & splitrecord(40) &
                             "," & splitrecord(41) & "," & splitrecord(42) & ",削除厳禁" & vbNewLine
                        Else
                            ' Uses the same Dir\IngImage folder and the same Id-plus-field-9
                            ' naming as GenSakujo.
                            IngImage = Dir & "\IngImage\" & splitrecord(0) & splitrecord(9)
                        End If
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(1)
                End Try
                Try
                    FileOpen(2, File6, OpenMode.Output)
                    Print(2, newfile)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(2)
                End Try
                If My.Computer.FileSystem.FileExists(IngImage) Then
                    My.Computer.FileSystem.DeleteFile(IngImage, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                End If
                Try
                    Form1.WebBrowser1.Navigate("")
                    MsgBox("削除しました。", vbOKOnly + vbInformation, "お知らせ")
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                Try
                    Dim ListBox1Temp As String
                    ListBox1Temp = Form1.ListBox1.SelectedItem
                    Genzairyo_Load()
                    Form1.ListBox1.SelectedItem = ListBox1Temp
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            End If

        End If


    End Sub

    'データ読込
    Public Sub ConfigData_Read()

        ' Only the last line of ConfigFile is used, because the read loop overwrites Readstr on
        ' every line.
        Dim twoRecordValue As String()
        Dim Readstr As String

        Try
            Readstr = ""

            ' If ConfigFile is missing, the Config values keep whatever they held before.
            If System.IO.File.Exists(ConfigFile) Then '存在チェック（または、エラー処理）（ファイル）

                Try
                    FileOpen(101, ConfigFile, OpenMode.Input)
                    Do While Not EOF(101)
                        Readstr = LineInput(101)
                    Loop
                    ' Ten comma-separated fields are expected. With fewer, the Config values are
                    ' assigned in order until the first missing index throws. For example, an
                    ' empty last line sets Config1 to "" and then fails on Config2, leaving
                    ' Config2–Config10 unchanged.
                    twoRecordValue = Split(Readstr, ",")

                    Config1 = twoRecordValue(0)
                    Config2 = twoRecordValue(1)
                    Config3 = twoRecordValue(2)
                    Config4 = twoRecordValue(3)
                    Config5 = twoRecordValue(4)
                    Config6 = twoRecordValue(5)
                    Config7 = twoRecordValue(6)
                    Config8 = twoRecordValue(7)
                    Config9 = twoRecordValue(8)
                    Config10 = twoRecordValue(9)

                    ' Brings Config4 to three "<>" separators. An empty value becomes "<><><>",
                    ' "a<>" becomes "a<><><>", and "a<>b<>" becomes "a<>b<><>". Any value matching
                    ' neither pattern is kept as is.
                    If Config4 = "" Then
                        Config4 = "<><><>"
                    Else
                        If Regex.IsMatch(Config4, "^([^<>]*<>)$") Then
                            Config4 = Regex.Replace(Config4, "^([^<>]*<>)$", "$1<><>")
                        ElseIf Regex.IsMatch(Config4, "^([^<>]*<>[^<>]*<>)$") Then
                            Config4 = Regex.Replace(Config4, "^([^<>]*<>[^<>]*<>)$", "$1<>")
                        End If
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    FileClose(101)
                End Try

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the main window to its start page and reloads settings and lists, in that order.
    ''' </summary>
    Public Sub ShikiGamen()

        Try
            Form1.ToolStripStatusLabel1.Text = ""
            'キャッシュ回避用の乱数を生成する
            Dim rnd As System.Random
            rnd = New System.Random
            Dim Random1 As Integer
            ' Next's upper bound is exclusive, so the value is 1–998. Added as "num=" to the query
            ' string, it gives the URL a different value on most calls so the browser is less
            ' likely to reuse a cached page.
            Random1 = rnd.Next(1, 999)

            ' The browser is navigated to "" first, before the start page is loaded.
            Form1.WebBrowser1.Navigate("")
            Form1.WebBrowser1.Navigate(ShokiGamen & "?" & "num=" & Random1)
            ' ConfigData_Read runs before Item_Load and Genzairyo_Load, so both reloads see the
            ' refreshed Config values.
            ConfigData_Read()
            Item_Load()
            Genzairyo_Load()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills Form20's tree with one node per food-group key and then a child node per data row,
    ''' using field 1 as the group number and field 2 as the label.
    ''' </summary>
    Public Sub Fooddb_Read()

        Form20.Activate()
        Form20.TreeView1.Nodes.Clear()

        Dim record As String
        Dim splitrecord As String()
        Dim ComboTable As Hashtable = New Hashtable()
        ComboTable.Add("1", "穀類")
        ComboTable.Add("2", "いも及びでん粉類")
        ComboTable.Add("3", "砂糖及び甘味類")
        ComboTable.Add("4", "豆類")
        ComboTable.Add("5", "種実類")
        ComboTable.Add("6", "野菜類")
        ComboTable.Add("7", "果実類")
        ComboTable.Add("8", "きのこ類")
        ComboTable.Add("9", "藻類")
        ComboTable.Add("10", "魚介類")
        ComboTable.Add("11", "肉類")
        ComboTable.Add("12", "卵類")
        ComboTable.Add("13", "乳類")
        ComboTable.Add("14", "油脂類")
        ComboTable.Add("15", "菓子類")
        ComboTable.Add("16", "し好飲料類")
        ComboTable.Add("17", "調味料及び香辛料類")
        ComboTable.Add("18", "調理加工食品類")

        ' The nodes are added in key order "1" to "18", so the node index is always the key minus
        ' one, which the row loop below relies on.
        For Each record In New String() {ComboTable("1"), ComboTable("2"), ComboTable("3"), ComboTable("4"), ComboTable("5"), ComboTable("6"), ComboTable("7"), ComboTable("8"), ComboTable("9"), ComboTable("10"), ComboTable("11"), ComboTable("12"), ComboTable("13"), ComboTable("14"), ComboTable("15"), ComboTable("16"), ComboTable("17"), ComboTable("18")}
            Form20.TreeView1.Nodes.Add(record)
        Next record

        If My.Computer.FileSystem.FileExists(Fooddb_Data_File) Then '存在チェック（または、エラー処理）（ファイル）
            Try
                FileOpen(1, Fooddb_Data_File, OpenMode.Input)
                Do While Not EOF(1)
                    ' Rows must have at least three fields; a shorter row throws and the catch
                    ' skips the label and page below.
                    splitrecord = Split(LineInput(1), ",")
                    ' At most one key can equal field 1, so each row is added once regardless of
                    ' Hashtable order.
                    For Each DE As DictionaryEntry In ComboTable
                        Dim key As String = DE.Key
                        Dim val As String = DE.Value
                        ' Worked before the key test, so a non-numeric field 1 throws even though
                        ' it would match no key. For example, "x,6,name" gives index 5, the 野菜類
                        ' node. "x,06,name" also gives 5 but fails the string comparison with "6"
                        ' and is skipped, as is any group outside 1–18.
                        Dim index As Integer = splitrecord(1) - 1

                        If splitrecord(1) = key Then
                            Form20.TreeView1.Nodes(index).Nodes.Add(splitrecord(2))
                        End If

                    Next DE
                Loop
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                FileClose(1)
            End Try
        End If

        ' Config3 is shown as the source text, so ConfigData_Read must have filled it earlier.
        Form20.Label1.Text = "出典：" & Config3
        Form20.WebBrowser1.Navigate(Fooddb_ShokiGamen)

    End Sub

    ''' <summary>
    ''' Identical to Fooddb_Read but fills Form21 and opens Fooddb_ShokiGamen2, reading the same
    ''' Fooddb_Data_File.
    ''' </summary>
    Public Sub Fooddb_Read2()

        Form21.Activate()
        Form21.TreeView1.Nodes.Clear()

        Dim record As String
        Dim splitrecord As String()
        Dim ComboTable As Hashtable = New Hashtable()
        ComboTable.Add("1", "穀類")
        ComboTable.Add("2", "いも及びでん粉類")
        ComboTable.Add("3", "砂糖及び甘味類")
        ComboTable.Add("4", "豆類")
        ComboTable.Add("5", "種実類")
        ComboTable.Add("6", "野菜類")
        ComboTable.Add("7", "果実類")
        ComboTable.Add("8", "きのこ類")
        ComboTable.Add("9", "藻類")
        ComboTable.Add("10", "魚介類")
        ComboTable.Add("11", "肉類")
        ComboTable.Add("12", "卵類")
        ComboTable.Add("13", "乳類")
        ComboTable.Add("14", "油脂類")
        ComboTable.Add("15", "菓子類")
        ComboTable.Add("16", "し好飲料類")
        ComboTable.Add("17", "調味料及び香辛料類")
        ComboTable.Add("18", "調理加工食品類")

        For Each record In New String() {ComboTable("1"), ComboTable("2"), ComboTable("3"), ComboTable("4"), ComboTable("5"), ComboTable("6"), ComboTable("7"), ComboTable("8"), ComboTable("9"), ComboTable("10"), ComboTable("11"), ComboTable("12"), ComboTable("13"), ComboTable("14"), ComboTable("15"), ComboTable("16"), ComboTable("17"), ComboTable("18")}
            Form21.TreeView1.Nodes.Add(record)
        Next record

        If My.Computer.FileSystem.FileExists(Fooddb_Data_File) Then '存在チェック（または、エラー処理）（ファイル）
            Try
                FileOpen(1, Fooddb_Data_File, OpenMode.Input)
                Do While Not EOF(1)
                    splitrecord = Split(LineInput(1), ",")
                    For Each DE As DictionaryEntry In ComboTable
                        Dim key As String = DE.Key
                        Dim val As String = DE.Value
                        ' Same index rule as Fooddb_Read: the group number minus one, evaluated
                        ' before the key test.
                        Dim index As Integer = splitrecord(1) - 1

                        If splitrecord(1) = key Then
                            Form21.TreeView1.Nodes(index).Nodes.Add(splitrecord(2))
                        End If

                    Next DE
                Loop
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                FileClose(1)
            End Try
        End If

        ' Like Form20, this relies on Config3 having been read earlier.
        Form21.Label1.Text = "出典：" & Config3
        Form21.WebBrowser1.Navigate(Fooddb_ShokiGamen2)

    End Sub

End Module
