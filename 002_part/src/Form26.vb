' Registers one packaging-material entry by appending a comma-separated record to File12, with an
' optional picture copied into a PkgImage folder. Button1_Click first replaces delimiter
' characters in the free text, then picks the next free number. It takes the digits of the last
' File12 key plus one, then bumps that number while any entry key in field 20 of File2 carries the
' same digits. After validation it works out the other-tax-basis price and writes the record. It
' then reloads the list and selects the new item on Form1. The picture dialog fills
' TextBox7–TextBox10, and the register step reads them.
Option Strict On
Public Class Form26
    ''' <summary>
    ''' Buffer for the line currently read from File12 or File2 during the number search.
    ''' </summary>
    Dim StrBuff As String
    ''' <summary>
    ''' Candidate number for the new key, recomputed from the files on every click.
    ''' </summary>
    Dim ID As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Try
                ' Comma, "<>" and "#" separate fields and sub-entries in the data files, so they
                ' are swapped for full-width forms to keep user text from splitting a record.
                TextBox1.Text = Replace(TextBox1.Text, ",", "，")
                TextBox2.Text = Replace(TextBox2.Text, ",", "，")
                TextBox3.Text = Replace(TextBox3.Text, ",", "，")

                TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞")
                TextBox2.Text = Replace(TextBox2.Text, "<>", "＜＞")
                TextBox3.Text = Replace(TextBox3.Text, "<>", "＜＞")

                TextBox1.Text = Replace(TextBox1.Text, "#", "＃")
                TextBox2.Text = Replace(TextBox2.Text, "#", "＃")
                TextBox3.Text = Replace(TextBox3.Text, "#", "＃")

                If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                    My.Computer.FileSystem.CreateDirectory(Dir)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Try
                If My.Computer.FileSystem.FileExists(File12) = True Then
                    '******************************************************
                    Try
                        ' Each loop pass overwrites ID, so only the last line decides it. A last
                        ' key whose digits are 41 gives ID "42". A first field with no digits
                        ' makes CDbl fail, which is reported and ends the click.
                        FileOpen(1, File12, OpenMode.Input)
                        If EOF(1) = True Then
                            ' An empty File12 starts numbering at 1.
                            ID = "1"
                        Else
                            While EOF(1) = False
                                StrBuff = LineInput(1)
                                Dim FirstField = (Split(StrBuff, ","))(0)
                                Dim FirstFieldChars As Char() = FirstField.ToCharArray()
                                Dim Digits As String
                                Digits = New String(Array.FindAll(FirstFieldChars, Function(ch As Char) ch Like "[0-9]"))
                                ID = CStr(CDbl(Digits) + 1)
                            End While
                        End If
                        '***************************************************

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    Finally
                        FileClose(1)
                    End Try
                Else
                    ID = "1"
                End If

Rescan:
                ' Each line's field 20 holds "<>"-separated entries whose part before "#" is a
                ' key; only the digits of that key are compared with ID.
                If My.Computer.FileSystem.FileExists(File2) = True Then
                    '******************************************************
                    Try
                        FileOpen(2, File2, OpenMode.Input)
                        While EOF(2) = False
                            Dim HouField As String
                            StrBuff = LineInput(2)
                            ' A line with fewer than 21 fields throws here, so the click ends with
                            ' a message.
                            HouField = (Split(StrBuff, ","))(20)
                            If HouField = "" Then
                                Continue While
                            End If
                            Dim HouEntries = (Split(HouField, "<>"))

                            For EntryIndex = 0 To HouEntries.Length - 1
                                Dim EntryKey = (Split(HouEntries(EntryIndex), "#"))(0)
                                Dim EntryKeyChars As Char() = EntryKey.ToCharArray
                                Dim EntryDigits As String
                                EntryDigits = New String(Array.FindAll(EntryKeyChars, Function(ch As Char) ch Like "[0-9]"))
                                ' On a match the search restarts from the top of File2, because
                                ' the new number could equal a key already passed. Leaving the Try
                                ' through GoTo runs Finally, so file 2 is closed before it is
                                ' reopened. For example, if ID is "5" and keys 5 and 6 both exist,
                                ' the scans give 6 and then 7.
                                If ID = EntryDigits Then
                                    ID = CStr(CDbl(ID) + 1)
                                    GoTo Rescan
                                End If

                            Next

                        End While
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    Finally
                        FileClose(2)
                    End Try
                End If

                ' Four digits is the ceiling: "9999" passes, "10000" is refused.
                If Len(ID) >= 5 Then
                    MsgBox("包材等登録の容量を超えました", MsgBoxStyle.Information, "お知らせ")
                    Exit Sub
                End If
                '******************************************************
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Dim NewKey As String = ""

            '***************************************************
            Try
                If TextBox1.Text = "" Then
                    MsgBox("包材等名は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                    Exit Sub
                ElseIf ComboBox1.Text = "" Then
                    MsgBox("包材等の分類は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                    Exit Sub
                Else

                    ' The three numeric boxes are joined and their ASCII and full-width dots
                    ' removed, so every remaining character must be a digit. This rejects minus
                    ' signs, exponents and thousands separators that IsNumeric alone would accept.
                    Dim NumericTexts As String = ""
                    NumericTexts = NumericTexts + TextBox4.Text
                    NumericTexts = NumericTexts + TextBox5.Text
                    NumericTexts = NumericTexts + TextBox6.Text

                    NumericTexts = Replace(NumericTexts, ".", "")
                    NumericTexts = Replace(NumericTexts, "．", "")
                    If NumericTexts <> "" Then

                        Dim NumericChars As Char() = NumericTexts.ToCharArray()
                        For Each a As Char In NumericChars
                            If Char.IsDigit(a) = False Then
                                MessageBox.Show("価格などには、0以上の数字以外は入力できません。また、分母の数字には0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                                Exit Sub
                            End If
                        Next
                    End If

                    ' Checked one box at a time so that, for example, "1.2.3" is refused: it
                    ' passes the digit test but is not a number.
                    If TextBox4.Text <> "" And IsNumeric(TextBox4.Text) = False Then
                        MessageBox.Show(TextBox4.Text + "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf TextBox5.Text <> "" And IsNumeric(TextBox5.Text) = False Then
                        MessageBox.Show(TextBox5.Text + "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf TextBox6.Text <> "" And IsNumeric(TextBox6.Text) = False Then
                        MessageBox.Show(TextBox6.Text + "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf ComboBox2.Text = "" Then
                        MessageBox.Show("税率は、必ず入力してください。", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf (TextBox4.Text <> "" And TextBox5.Text = "") Or (TextBox4.Text = "" And TextBox5.Text <> "") Then
                        MessageBox.Show("価格と個(枚)数は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf TextBox4.Text = "" And TextBox5.Text = "" And TextBox6.Text <> "" Then
                        MessageBox.Show("包材等の重量だけを単独で入力することはできません", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf TextBox5.Text <> "" AndAlso CDbl(TextBox5.Text) = 0 Then
                        MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf TextBox6.Text <> "" AndAlso CDbl(TextBox6.Text) = 0 Then
                        MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    Else

                    End If

                    '**************************************
                    Dim TaxRate As Decimal = 0 '税率

                    ' Only "10%" and "8%" come from the list. Any other typed text leaves the rate
                    ' at 0. The empty case cannot reach here because it was refused above.
                    If ComboBox2.Text = "10%" Then
                        TaxRate = 0.1D
                    ElseIf ComboBox2.Text = "8%" Or ComboBox2.Text = "" Then
                        TaxRate = 0.08D
                    Else
                    End If

                    Dim DerivedPrice As Decimal = 0
                    Dim DerivedPriceText As String = ""
                    ' The derived price uses the other tax basis from Config1. When the price is
                    ' tax-exclusive (or Config1 is empty), 100 at 8% becomes 108. When it is
                    ' tax-inclusive, 108 becomes about 100, within double rounding. Any other
                    ' Config1 value leaves it at 0, stored as "0".
                    If TextBox4.Text <> "" Then
                        If Config1 = "税抜き" Or Config1 = "" Then
                            DerivedPrice = CDec(CDbl(TextBox4.Text) + (CDbl(TextBox4.Text) * Convert.ToDouble(TaxRate)))
                        ElseIf Config1 = "税込み" Then
                            DerivedPrice = CDec(CDbl(TextBox4.Text) / Convert.ToDouble(TaxRate + 1))
                        End If
                        DerivedPriceText = CStr(DerivedPrice)
                    Else
                        DerivedPriceText = ""
                    End If

                    ' Line breaks become "<br>" so the memo fits on one file line; they are
                    ' restored after writing.
                    TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>")

                    ' The key is HouNameIni followed by the number, and it is also used to name
                    ' the image file.
                    NewKey = HouNameIni
                    NewKey = NewKey & ID
                    FileOpen(3, File12, OpenMode.Append)
                    ' The record has 21 fields. Indices 13–19 are empty and index 20 is a fixed
                    ' marker; the price, count, weight and memo order differs from the on-screen
                    ' order.
                    PrintLine(3, NewKey & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox6.Text & "," & TextBox3.Text & "," & ComboBox1.Text & "," & TextBox7.Text & "," & TextBox8.Text & "," & TextBox9.Text & "," & DerivedPriceText & "," & CStr(TaxRate) & "," & "," & "," & "," & "," & "," & "," & ",削除厳禁")

                    TextBox3.Text = Replace(TextBox3.Text, "<br>", Chr(13) & Chr(10))
                    ' The picture is copied only when the dialog has filled size and extension.
                    ' Button4 clears them, so the copy is skipped.
                    If TextBox7.Text <> "" And TextBox8.Text <> "" And TextBox9.Text <> "" Then
                        ' An existing image with the same name is sent to the recycle bin first,
                        ' because CopyFile without overwrite fails on an existing target.
                        If My.Computer.FileSystem.FileExists(Dir & "\PkgImage\" & NewKey & TextBox9.Text) = True Then
                            My.Computer.FileSystem.DeleteFile(Dir & "\PkgImage\" & NewKey & TextBox9.Text, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        End If
                        My.Computer.FileSystem.CopyFile(TextBox10.Text, Dir & "\PkgImage\" & NewKey & TextBox9.Text)
                    End If

                    MsgBox("登録しました。", MsgBoxStyle.Information, "お知らせ")
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                ' Runs even when validation exits early, so file number 3 is released on every
                ' path through this Try.
                FileClose(3)
            End Try

            '*********************************************
            Try
                ' Selection matches by text, so this string must equal the list item exactly: key,
                ' comma, name, then HouAddWord.
                Dim FindWord As String = NewKey + "," + TextBox1.Text + HouAddWord
                ' Called before selecting so that the new record is in the list.
                Call Houzaitou_Load()
                Form1.ListBox15.SelectedItem = FindWord
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            '*********************************************
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk


        Try


            Dim fs As New System.IO.FileStream(OpenFileDialog1.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Try
                ' The bytes are copied into a MemoryStream so the file stream can be closed while
                ' the Image keeps its own stream, and the source file stays unlocked.
                PictureBox1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(New System.IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On a bad image the earlier size, extension and path are kept unchanged.
                Exit Sub
            Finally
                fs.Close()
            End Try


            ' The source path is kept for the copy in Button1_Click; size and extension also gate
            ' that copy.
            TextBox10.Text = OpenFileDialog1.FileName
            Dim w As Double = PictureBox1.Image.Width
            Dim h As Double = PictureBox1.Image.Height
            Dim ext As String = System.IO.Path.GetExtension(OpenFileDialog1.FileName)


            TextBox7.Text = CStr(w)
            TextBox8.Text = CStr(h)
            TextBox9.Text = ext
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub Form26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String

        ' Categories come from PkgBunrui; the tax list keeps its designer items here, and only the
        ' default rate is set.
        For Each s In PkgBunrui
            ComboBox1.Items.Add(s)
        Next


        ' Shows whether entered prices are tax-inclusive or tax-exclusive, matching the basis used
        ' for the derived price.
        Label49.Text = "(" + Config1 + ")"


        ComboBox2.Text = "8%"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        PictureBox1.Image = Nothing
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""

        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""

        ' The category list is rebuilt from PkgBunrui. The tax list is refilled with exactly the
        ' two texts that the tax-rate step recognizes.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()

        Dim s As String

        For Each s In PkgBunrui
            ComboBox1.Items.Add(s)
        Next

        ComboBox2.Items.Add("8%")
        ComboBox2.Items.Add("10%")

        ComboBox2.Text = "8%"

        PictureBox1.Image = Nothing

        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""

    End Sub


    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
End Class
