' Edits and registers packaging-material records, one per line in the comma-separated text file
' File12, each written with 21 fields ending in 削除厳禁. A chosen picture is copied into Dir\PkgImage
' under the record key plus its extension. Form27_Load fills the controls from the line whose key
' is in TextBox11, so that key must be set before the form loads; the file dialog then fills
' TextBox7 to TextBox10 whenever a picture is picked. Button1 rewrites File12 with the edited line
' in place, and on a name change rewrites matching id#name entries in File2. Button6 appends a
' copy under a newly numbered key, and both then call Houzaitou_Load and select the entry in
' Form1.ListBox15.
Imports System.IO

Public Class Form27
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Only opens the dialog; the pick is handled in OpenFileDialog1_FileOk, which runs only
        ' when the user confirms a file.
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            ' The whole file is read into a MemoryStream before decoding, and the FileStream is
            ' closed in Finally, so the displayed picture holds no lock on the source file.
            Dim FS As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
            Try
                ' A file that is not a readable image, or one longer than Integer.MaxValue bytes
                ' so that CInt overflows, lands in the Catch below.
                PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(FS).ReadBytes(CInt(FS.Length))))
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Leaving before TextBox10 is written keeps the previous picture and TextBox7 to
                ' TextBox10 unchanged, so a failed pick is never saved.
                Exit Sub
            Finally
                FS.Close()
            End Try
            ' A non-empty TextBox10 is how Button1 and Button6 know a new picture was picked, and
            ' it is the source path they copy from.
            TextBox10.Text = OpenFileDialog1.FileName

            Dim ImageWidth As Double = PictureBox1.Image.Width
            Dim ImageHeight As Double = PictureBox1.Image.Height
            ' GetExtension keeps the leading dot, e.g. box.png gives .png, so the stored picture
            ' is named key & .png with no extra separator.
            Dim ImageExT As String = Path.GetExtension(OpenFileDialog1.FileName)

            ' Width and height go into fields 8 and 9 of the saved record as text.
            TextBox7.Text = ImageWidth
            TextBox8.Text = ImageHeight
            TextBox9.Text = ImageExT

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the edited record over its own line: it escapes delimiters, validates, confirms the
    ''' key still exists, rebuilds all of File12 in memory and writes it back, then updates File2 on
    ''' a rename and reselects the entry. File12 is overwritten only after the rebuild finished, so
    ''' a read error leaves it untouched.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim NewData As String = ""
        Dim FindData As String = ""
        Try
            '「,」を「，」に変換する（区切りの為）
            TextBox1.Text = Replace(TextBox1.Text, ",", "，")
            ' Commas would split the saved line into extra fields and shift every later index;
            ' "<>" and "#" are the separators Button6 splits File2's field 20 by, and the name in
            ' TextBox1 is written into File2 on a rename.
            TextBox2.Text = Replace(TextBox2.Text, ",", "，")
            TextBox3.Text = Replace(TextBox3.Text, ",", "，")
            '「<>」を「＜＞」に変換する（読む時の区切りに使っている為）
            TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞")
            TextBox2.Text = Replace(TextBox2.Text, "<>", "＜＞")
            TextBox3.Text = Replace(TextBox3.Text, "<>", "＜＞")
            '「#」を「＃」に変換する（読む時の区切りに使っている為）
            TextBox1.Text = Replace(TextBox1.Text, "#", "＃")
            TextBox2.Text = Replace(TextBox2.Text, "#", "＃")
            TextBox3.Text = Replace(TextBox3.Text, "#", "＃")

            ' Dir is created up front because the picture paths below are built under it.
            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If

            Try
                If TextBox1.Text = "" Then
                    MsgBox("包材等の名前は必ず入力してください。", , "お知らせ")
                    Exit Sub
                End If
                If ComboBox1.Text = "" Then
                    MsgBox("包材等の分類は必ず入力してください。", , "お知らせ")
                    Exit Sub
                End If

                ' The three numeric boxes are checked together: after dropping ASCII and
                ' full-width dots every remaining character must be a digit, so signs and spaces
                ' are refused, e.g. "-5" fails on the minus sign.
                Dim NumericTexts As String = ""
                NumericTexts &= TextBox4.Text
                NumericTexts &= TextBox5.Text
                NumericTexts &= TextBox6.Text
                NumericTexts = Replace(NumericTexts, ".", "")
                NumericTexts = Replace(NumericTexts, "．", "")
                If NumericTexts <> "" Then
                    For Each NumericChar As Char In NumericTexts.ToCharArray
                        If Char.IsDigit(NumericChar) = False Then
                            MessageBox.Show("価格や重量などには、0以上の数字以外は入力できません。また、分母の数字には0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                    Next NumericChar
                End If

                ' The digit check alone lets text like "1.2.3" through; IsNumeric on each box
                ' catches it.
                If TextBox4.Text <> "" And IsNumeric(TextBox4.Text) = False Then
                    MessageBox.Show(TextBox4.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox5.Text <> "" And IsNumeric(TextBox5.Text) = False Then
                    MessageBox.Show(TextBox5.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox6.Text <> "" And IsNumeric(TextBox6.Text) = False Then
                    MessageBox.Show(TextBox6.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If ComboBox2.Text = "" Then
                    MessageBox.Show("税率は、必ず入力してください。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                '価格と個数は必ずペアになっていることが必要
                If (TextBox4.Text <> "" And TextBox5.Text = "") Or (TextBox4.Text = "" And (TextBox5.Text <> "" And TextBox5.Text <> "100")) Then
                    ' Price and count must come together, with one exception: a count of exactly
                    ' "100" is accepted without a price. Price empty with count 100 passes; price
                    ' empty with count 50 is rejected.
                    MessageBox.Show("価格と個(枚)数は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If

                '単位重量のみ独立して存在することはない
                If TextBox4.Text = "" And TextBox5.Text = "" And TextBox6.Text <> "" Then
                    ' A weight with neither price nor count is refused; a weight alongside the
                    ' count-only "100" case is allowed.
                    MessageBox.Show("包材等の重量だけを単独で入力することはできません", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If

                ' The messages treat count and weight as denominators, so zero is refused for
                ' both. CDbl here only sees text that has already passed IsNumeric.
                If TextBox5.Text <> "" AndAlso CDbl(TextBox5.Text) = 0 Then
                    MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox6.Text <> "" AndAlso CDbl(TextBox6.Text) = 0 Then
                    MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            NewData = ""
            FindData = ""
            ' Without File12 there is nothing to edit, and the Else branch only reports that.
            If My.Computer.FileSystem.FileExists(File12) = True Then
                Try
                    'すでに削除されていないかのチェック
                    FileOpen(1, File12, OpenMode.Input)
                    ' The first pass only confirms that a line with the key in TextBox11 still
                    ' exists, so an edit of a record removed meanwhile stops before anything is
                    ' written.
                    Do Until EOF(1)
                        Dim K As String() = Split(LineInput(1), ",")
                        If K(0) = TextBox11.Text Then
                            FindData = "a"
                        End If
                    Loop
                    If FindData <> "a" Then
                        MsgBox("処理しようとしているデータはすでに削除されています。", , "お知らせ")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(1)
                End Try

                ' Renamed marks a rename. OldId and OldName hold the old id and name, and
                ' ProductData holds the rebuilt product file.
                Dim Renamed As String = "no"
                ' OldId is read from the matching line and so always equals TextBox11.Text; File2
                ' entries therefore keep their id and only the name part changes.
                Dim OldId As String = ""
                Dim OldName As String = ""
                Dim ProductData As String = ""    '書き込み用
                Try
                    ' The second pass rebuilds every line into NewData. The file is opened again
                    ' because the first pass already read to EOF.
                    FileOpen(2, File12, OpenMode.Input)
                    Do Until EOF(2)
                        StrBuff = LineInput(2)
                        Dim Fields As String() = Split(StrBuff, ",")
                        ' Only lines whose key matches TextBox11 get the edited values; every
                        ' other line is carried over.
                        If Fields(0) = TextBox11.Text Then
                            '下は画像ファイルを変更するかどうかの処理である（画像ファイルをTextBox10に表示）TextBox10に画像ファイルパスが表示されれば、新たに画像ファイル選択を押したということになる
                            TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>")
                            ' The picture fields default to the stored fields 8 to 10 unless a new
                            ' file was picked in this session, which TextBox10 signals.
                            Dim ImageWidthText As String = ""
                            Dim ImageHeightText As String = ""
                            Dim ImageExtText As String = ""
                            If TextBox10.Text <> "" Then
                                ImageWidthText = TextBox7.Text
                                ImageHeightText = TextBox8.Text
                                ImageExtText = TextBox9.Text
                            Else
                                ImageWidthText = Fields(8)
                                ImageHeightText = Fields(9)
                                ImageExtText = Fields(10)
                            End If
                            ' PictureBox1 is empty when Button4 cleared it or no stored picture
                            ' was loaded. The stored file key & old extension then goes to the
                            ' recycle bin, and the picture fields are blanked so the record no
                            ' longer names it.
                            If PictureBox1.Image Is Nothing AndAlso My.Computer.FileSystem.FileExists(Dir & "\PkgImage\" & Fields(0) & Fields(10)) = True Then
                                My.Computer.FileSystem.DeleteFile(Dir & "\PkgImage\" & Fields(0) & Fields(10), FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                                ImageWidthText = ""
                                ImageHeightText = ""
                                ImageExtText = ""
                            End If
                            '下は消費税の額の処理である
                            Dim NowSyouhizei As Decimal = Nothing
                            ' 10% gives 0.1 and 8% gives 0.08; ComboBox2 was already required to
                            ' be non-empty above.
                            If ComboBox2.Text = "10%" Or ComboBox2.Text = "" Then
                                NowSyouhizei = 0.1
                            ElseIf ComboBox2.Text = "8%" Then
                                NowSyouhizei = 0.08
                            End If
                            Dim NowTanka As Decimal = Nothing
                            Dim NowTanka2 As String = ""
                            If TextBox4.Text <> "" Then
                                ' Config1 says whether the entered price includes tax, and
                                ' NowTanka stores the other form. Excluding tax, 100 at 0.1 gives
                                ' 100 + 10 = 110; including tax, 110 gives 110 / 1.1 = 100. An
                                ' empty Config1 counts as excluding tax.
                                If Config1 = "税抜き" Or Config1 = "" Then
                                    NowTanka = CDbl(TextBox4.Text) + CDbl(TextBox4.Text) * NowSyouhizei
                                ElseIf Config1 = "税込み" Then
                                    NowTanka = CDbl(TextBox4.Text) / (NowSyouhizei + 1)
                                End If
                                ' The Decimal becomes text for field 11; an empty price leaves
                                ' field 11 empty.
                                NowTanka2 = NowTanka
                            Else
                                NowTanka2 = ""
                            End If
                            ' Layout: 0 key, 1 name, 2 TextBox2, 3 price, 4 count, 5 weight, 6
                            ' notes with <br>, 7 category, 8 to 10 picture width, height and
                            ' extension, 11 converted price, 12 tax rate, 13 to 19 empty, 20 削除厳禁.
                            ' Saving an edit therefore blanks fields 13 to 19 of this record.
                            NewData = NewData & Fields(0) & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox6.Text & "," & TextBox3.Text & "," & ComboBox1.Text & "," & ImageWidthText & "," & ImageHeightText & "," & ImageExtText & "," & NowTanka2 & "," & NowSyouhizei & "," & "," & "," & "," & "," & "," & "," & ",削除厳禁" & vbCrLf
                            OldId = Fields(0)
                            OldName = Fields(1)
                            ' Any change of name marks a rename, which triggers the File2 rewrite
                            ' once File12 is saved.
                            If OldName <> TextBox1.Text Then
                                Renamed = "yes"
                            End If


                            ' Newlines became <br> only so the notes fit on one line; the box is
                            ' restored for the user.
                            TextBox3.Text = Replace(TextBox3.Text, "<br>", vbCrLf)
                            ' TextBox9 is filled only by the dialog in this session, so a new pick
                            ' replaces key & extension in PkgImage with a copy of the picked file.
                            If TextBox9.Text <> "" Then
                                If My.Computer.FileSystem.FileExists(Dir & "\PkgImage\" & TextBox11.Text & TextBox9.Text) = True Then
                                    My.Computer.FileSystem.DeleteFile(Dir & "\PkgImage\" & TextBox11.Text & TextBox9.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                                End If
                                My.Computer.FileSystem.CopyFile(TextBox10.Text, Dir & "\PkgImage\" & TextBox11.Text & TextBox9.Text)
                            End If
                        Else
                            ' Other lines are copied field by field through index 19, with a fresh
                            ' 削除厳禁 at 20. A line with fewer than 20 fields throws, the Catch
                            ' exits, and File12 is not rewritten.
                            NewData = NewData & Fields(0) & "," & Fields(1) & "," & Fields(2) & "," & Fields(3) & "," & Fields(4) & "," & Fields(5) & "," & Fields(6) & "," & Fields(7) & "," & Fields(8) & "," & Fields(9) & "," & Fields(10) & "," & Fields(11) & "," & Fields(12) & "," & Fields(13) & "," & Fields(14) & "," & Fields(15) & "," & Fields(16) & "," & Fields(17) & "," & Fields(18) & "," & Fields(19) & ",削除厳禁" & vbCrLf
                        End If
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(2)
                End Try

                Try
                    ' Output mode truncates File12. Print adds no line break, and NewData already
                    ' ends each line with vbCrLf.
                    FileOpen(3, File12, OpenMode.Output)
                    Print(3, NewData)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(3)
                End Try

                Try
                    Dim UpdatedNames As String = ""

                    '製品ファイル上の処理
                    If My.Computer.FileSystem.FileExists(File2) = True And Renamed = "yes" Then
                        Try
                            FileOpen(4, File2, OpenMode.Input)
                            Do Until EOF(4)
                                StrBuff = LineInput(4)
                                ' File2 holds id#name pairs; replacing OldId#OldName with the same
                                ' id and the new name updates every occurrence on the line.
                                StrBuff = Replace(StrBuff, OldId & "#" & OldName, TextBox11.Text & "#" & TextBox1.Text)
                                ' The whole file is gathered first and written back only after
                                ' reading finished without error.
                                ProductData = ProductData & StrBuff & vbCrLf
                            Loop
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        Finally
                            FileClose(4)
                        End Try

                        Try
                            FileOpen(5, File2, OpenMode.Output)
                            Print(5, ProductData)
                            ' UpdatedNames records which files were rewritten, for the notice
                            ' below; it stays empty when there was no rename or no File2.
                            UpdatedNames = UpdatedNames & "製品" & " "
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        Finally
                            FileClose(5)
                        End Try
                    End If

                    If UpdatedNames <> "" Then
                        MsgBox("包材等名が変更されましたので、すでに登録されている" & UpdatedNames & "に書き込まれている当該包材等名をすべて書きかえました。", MsgBoxStyle.Information, "お知らせ")
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

                MsgBox("修正しました。", MsgBoxStyle.Information, "お知らせ")
                Try
                    ' FindWord rebuilds the list text as key,name plus HouAddWord after
                    ' Houzaitou_Load runs; the selection only lands when ListBox15 holds exactly
                    ' that text.
                    Dim FindWord As String = TextBox11.Text & "," & TextBox1.Text & HouAddWord
                    Houzaitou_Load()
                    Form1.ListBox15.SelectedItem = FindWord
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Else
                MsgBox("包材等ファイルがありません", , "お知らせ")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Deletion is handed to HouzaitouSakujo with the key of the loaded record.
        HouzaitouSakujo(TextBox11.Text)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registers the form's content as a new record: after escaping delimiters it picks an unused
    ''' number, validates, appends the line to File12, copies a picture under the new key and
    ''' reselects it in Form1. Unlike Button1, only TextBox1 gets "&lt;&gt;" and "#" replaced.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            '「,」を「，」に変換する（区切りの為）
            TextBox1.Text = Replace(TextBox1.Text, ",", "，")
            TextBox2.Text = Replace(TextBox2.Text, ",", "，")
            TextBox3.Text = Replace(TextBox3.Text, ",", "，")
            '「<>」を「＜＞」に変換する（読む時の区切りに使っている為）
            TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞")
            '「#」を「＃」に変換する（読む時の区切りに使っている為）
            TextBox1.Text = Replace(TextBox1.Text, "#", "＃")

            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' NewNumber is a String that takes numbers by implicit conversion, and it is compared as
        ' text against File2 digits below.
        Dim NewNumber As String
        Try
            If My.Computer.FileSystem.FileExists(File12) = True Then
                Try
                    FileOpen(1, File12, OpenMode.Input)
                    ' An empty File12 starts numbering at 1.
                    If EOF(1) = True Then
                        NewNumber = 1
                    End If
                    Do Until EOF(1)
                        ' Each line overwrites NewNumber, so the result is the digits of the last
                        ' line's key plus 1: digits 0012 give 13. A key with no digits makes CDbl
                        ' fail on an empty string, which the Catch reports before exiting.
                        Dim C As String = Split(LineInput(1), ",")(0)
                        Dim Ch() As Char = C.ToCharArray()
                        NewNumber = CDbl(New String(Array.FindAll(Ch, Function(ch1) CStr(ch1) Like "[0-9]"))) + 1
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(1)
                End Try
            Else
                NewNumber = 1
            End If
            ' File2 is scanned again from the top after every bump, so the number moves past all
            ' ids still named in product entries: if 13 is taken it becomes 14, and if 14 is also
            ' taken, 15. A full pass with no match ends the loop through Exit Do, and the loop is
            ' skipped when File2 does not exist.
            Do Until My.Computer.FileSystem.FileExists(File2) = False
                Try
                    FileOpen(2, File2, OpenMode.Input)
                    Do Until EOF(2)
                        Dim N As String() = Split(LineInput(2), ",")
                        ' Field 20 holds "<>"-separated entries whose first "#" part is the id; a
                        ' File2 line with fewer than 21 fields throws and stops the registration.
                        If N(20) <> "" Then
                            Dim HouEntries(), HouEntry As String
                            HouEntries = Split(N(20), "<>")
                            For Each HouEntry In HouEntries
                                Dim HouEntryFields() As String
                                HouEntryFields = Split(HouEntry, "#")

                                Dim Ch2() As Char = HouEntryFields(0).ToCharArray()
                                Dim EntryDigits As String = New String(Array.FindAll(Ch2, Function(ch1) CStr(ch1) Like "[0-9]"))
                                ' Both sides are text, so the entry digits must equal NewNumber
                                ' exactly: 013 does not match 13.
                                If NewNumber = EntryDigits Then
                                    NewNumber = CDbl(NewNumber) + 1
                                    ' GoTo leaves the Try, so Finally closes file 2 before the
                                    ' outer Do opens it again.
                                    GoTo Rescan
                                End If
                            Next HouEntry
                        End If

                    Loop
                    Exit Do
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(2)
                End Try
' Rescan sits just before Loop, so jumping here restarts the outer Do while File2 still exists.
Rescan:
            Loop
            ' Numbers are capped at four digits: 9999 passes, and 10000, at five characters, stops
            ' registration.
            If Len(NewNumber) >= 5 Then
                MsgBox("包材等登録の容量を超えました", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim NewKey As String = ""
        Try
            Try
                ' Validation runs only after numbering, so a rejected input has read files but
                ' written none.
                If TextBox1.Text = "" Then
                    MsgBox("原材料名は必ず入力してください。", , "お知らせ")
                    Exit Sub
                End If
                If ComboBox1.Text = "" Then
                    MsgBox("原材料の分類は必ず入力してください。", , "お知らせ")
                    Exit Sub
                End If

                Dim NumericTexts As String = ""
                NumericTexts &= TextBox4.Text
                NumericTexts &= TextBox5.Text
                NumericTexts &= TextBox6.Text
                NumericTexts = Replace(NumericTexts, ".", "")
                NumericTexts = Replace(NumericTexts, "．", "")
                If NumericTexts <> "" Then
                    For Each NumericChar As Char In NumericTexts.ToCharArray
                        If Char.IsDigit(NumericChar) = False Then
                            MessageBox.Show("価格などには、0以上の数字以外は入力できません。また、分母の数字には0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                            Exit Sub
                        End If
                    Next NumericChar
                End If
                If TextBox4.Text <> "" And IsNumeric(TextBox4.Text) = False Then
                    MessageBox.Show(TextBox4.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox5.Text <> "" And IsNumeric(TextBox5.Text) = False Then
                    MessageBox.Show(TextBox5.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox6.Text <> "" And IsNumeric(TextBox6.Text) = False Then
                    MessageBox.Show(TextBox6.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If ComboBox2.Text = "" Then
                    MessageBox.Show("税率は、必ず入力してください。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                '価格と個数は必ずペアになっていることが必要
                If (TextBox4.Text <> "" And TextBox5.Text = "") Or (TextBox4.Text = "" And (TextBox5.Text <> "")) Then
                    ' Here the pair rule has no count-only "100" exception, and there is no
                    ' weight-alone check as in Button1.
                    MessageBox.Show("価格と個数は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If

                If TextBox5.Text <> "" AndAlso CDbl(TextBox5.Text) = 0 Then
                    MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
                If TextBox6.Text <> "" AndAlso CDbl(TextBox6.Text) = 0 Then
                    MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If

                '下は消費税の額の処理である
                Dim NowSyouhizei As Decimal = Nothing
                ' Unlike Button1, an empty ComboBox2 would map to 0.08, though it was already
                ' required above.
                If ComboBox2.Text = "10%" Then
                    NowSyouhizei = 0.1
                ElseIf ComboBox2.Text = "8%" Or ComboBox2.Text = "" Then
                    NowSyouhizei = 0.08
                End If
                Dim NowTanka As Decimal = Nothing
                Dim NowTanka2 As String = ""

                If TextBox4.Text <> "" Then
                    If Config1 = "税抜き" Or Config1 = "" Then
                        ' Same conversion as in Button1: 200 excluding 8% tax stores 216 in field
                        ' 11.
                        NowTanka = CDbl(TextBox4.Text) + CDbl(TextBox4.Text) * NowSyouhizei
                    ElseIf Config1 = "税込み" Then
                        NowTanka = CDbl(TextBox4.Text) / (NowSyouhizei + 1)
                    End If
                    NowTanka2 = NowTanka
                Else
                    NowTanka2 = ""
                End If

                TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>")
                ' The number is appended to HouNameIni without padding, so 13 simply becomes the
                ' prefix followed by 13.
                NewKey = HouNameIni
                NewKey = NewKey & NewNumber

                Dim ImageWidthText As String = ""
                Dim ImageHeightText As String = ""
                Dim ImageExtText As String = ""
                ' TextBox12 to TextBox15 hold the stored picture that Form27_Load found. When
                ' TextBox15 holds a path, that picture is used for the new record.
                If TextBox10.Text <> "" Then
                    ' A picture picked in this session wins; otherwise the copy reuses the loaded
                    ' record's stored picture.
                    ImageWidthText = TextBox7.Text
                    ImageHeightText = TextBox8.Text
                    ImageExtText = TextBox9.Text
                ElseIf TextBox15.Text <> "" Then
                    ImageWidthText = TextBox12.Text
                    ImageHeightText = TextBox13.Text
                    ImageExtText = TextBox14.Text
                End If
                ' Append puts the new line last, which keeps the last-line numbering above in
                ' step, since the newest key is read last.
                FileOpen(3, File12, OpenMode.Append)
                ' Same 21-field layout that Button1 writes; PrintLine adds the line break itself.
                PrintLine(3, NewKey & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox6.Text & "," & TextBox3.Text & "," & ComboBox1.Text & "," & ImageWidthText & "," & ImageHeightText & "," & ImageExtText & "," & NowTanka2 & "," & NowSyouhizei & "," & "," & "," & "," & "," & "," & "," & ",削除厳禁")
                TextBox3.Text = Replace(TextBox3.Text, "<br>", vbCrLf)
                ' The picture is copied to key & extension, preferring the new pick; when neither
                ' group is complete no picture is copied.
                If TextBox7.Text <> "" And TextBox8.Text <> "" And TextBox9.Text <> "" Then
                    If My.Computer.FileSystem.FileExists(Dir & "\PkgImage\" & NewKey & TextBox9.Text) = True Then
                        My.Computer.FileSystem.DeleteFile(Dir & "\PkgImage\" & NewKey & TextBox9.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                    End If
                    My.Computer.FileSystem.CopyFile(TextBox10.Text, Dir & "\PkgImage\" & NewKey & TextBox9.Text)
                ElseIf TextBox12.Text <> "" And TextBox13.Text <> "" And TextBox14.Text <> "" Then
                    If My.Computer.FileSystem.FileExists(Dir & "\PkgImage\" & NewKey & TextBox14.Text) = True Then
                        My.Computer.FileSystem.DeleteFile(Dir & "\PkgImage\" & NewKey & TextBox14.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                    End If
                    ' TextBox15 is the stored file of the loaded record, so the new record gets
                    ' its own copy under the new key.
                    My.Computer.FileSystem.CopyFile(TextBox15.Text, Dir & "\PkgImage\" & NewKey & TextBox14.Text)
                End If
                MsgBox("登録しました。", MsgBoxStyle.Information, "お知らせ")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                ' Finally also runs on the early validation exits, before file 3 was opened.
                FileClose(3)
            End Try

            Try
                Dim FindWord As String = NewKey & "," & TextBox1.Text & HouAddWord
                Houzaitou_Load()
                Form1.ListBox15.SelectedItem = FindWord
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' An empty PictureBox1 is what Button1 reads as a request to delete the stored picture;
        ' TextBox10 is cleared so no new pick is copied.
        PictureBox1.Image = Nothing
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the fields from the File12 line whose key is in TextBox11. The stored image is read
    ''' into memory, so the file stays free to be replaced or deleted.
    ''' </summary>
    Private Sub Form27_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' PkgBunrui supplies the category choices, and Label49 shows the Config1 price mode used
        ' for the tax conversion.
        For Each s As String In PkgBunrui
            ComboBox1.Items.Add(s)
        Next
        Label49.Text = "(" & Config1 & ")"
        If My.Computer.FileSystem.FileExists(File12) = True Then
            Try
                FileOpen(1, File12, OpenMode.Input)
                Do Until EOF(1)
                    Dim K As String() = Split(LineInput(1), ",")
                    ' Every line is read, so a later line with the same key would overwrite these
                    ' fields.
                    If K(0) = TextBox11.Text Then
                        TextBox1.Text = K(1)
                        TextBox2.Text = K(2)
                        TextBox4.Text = K(3)
                        TextBox5.Text = K(4)
                        TextBox6.Text = K(5)
                        ' <br> is turned back into line breaks, the reverse of what saving does.
                        TextBox3.Text = Replace(K(6), "<br>", vbCrLf)
                        ComboBox1.Text = K(7)
                        ' Only the exact text 0.1 maps to 10%; every other value, including an
                        ' empty field, shows 8%.
                        ComboBox2.Text = If(K(12) = "0.1", "10%", "8%")
                        Dim ImagePath As String = Dir & "\PkgImage\" & K(0) & K(10)
                        ' The stored picture is named key & field 10. TextBox12 to TextBox15 are
                        ' filled only when that file exists.
                        If K(10) <> "" AndAlso My.Computer.FileSystem.FileExists(ImagePath) Then
                            PictureBox1.Image = Image.FromStream(New MemoryStream(My.Computer.FileSystem.ReadAllBytes(ImagePath)))
                            TextBox12.Text = K(8)
                            TextBox13.Text = K(9)
                            TextBox14.Text = K(10)
                            TextBox15.Text = ImagePath
                        End If
                    End If
                Loop
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                FileClose(1)
            End Try
        End If
        ' The dialog fields are cleared last, so TextBox10 is non-empty only after a pick in this
        ' session; that is how Button1 and Button6 tell a new picture from the stored one.
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
    End Sub
End Class
