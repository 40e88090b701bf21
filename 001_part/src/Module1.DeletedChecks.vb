' Checks the product and house-made ingredient records, which are stored as comma-separated text
' files, for references to ingredients that can no longer be found. It also rebuilds Form1's
' ingredient lists. Item_Load_Include_Deled_Check reads File2 and matches each ingredient
' reference in fields 5 and 10 against File and File6. Genzairyo_Load_Include_Deled_Check does the
' same for field 5 of File6, but searches File only. Both checks first count lines to size Form1's
' progress bar, then put the flagged lines, marked with "▼", into Form1's list boxes and copy them
' to Form16 or Form17. Genzairyo_Load refills ListBox4, ListBox6 and ListBox2 from File6 and File
' without any check.
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.InteropServices

Partial Module Module1

    ''' <summary>
    ''' Flags each product line in File2 that references an ingredient found in neither File nor
    ''' File6. A reference matches when its first two "#"-separated parts equal the first two comma
    ''' fields of a line in either file. Flagged products go into ListBox3 or ListBox5 and are then
    ''' listed in Form16. Any exception shows its message and ends the whole check.
    ''' </summary>
    Sub Item_Load_Include_Deled_Check()

        ' This first pass only counts lines, so the progress bar maximum equals the number of
        ' products. If File2 is absent, the count stays at zero.
        Dim LineCount As Integer = 0

        Try
            If My.Computer.FileSystem.FileExists(File2) = True Then
                FileOpen(2, File2, OpenMode.Input)
                Do Until EOF(2)
                    StrBuff = LineInput(2)
                    LineCount = LineCount + 1
                Loop
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(2)
        End Try

        ' Stops here when File2 is missing or empty, before the progress bar or the list boxes are
        ' touched.
        If LineCount = 0 Then
            MsgBox("製品がひとつも登録されていません。")
            Exit Sub
        End If

        Try

            ' The bar runs from 1 to LineCount, with one PerformStep per product. With 3 lines,
            ' the three steps move the value to 2, then 3, then leave it at 3, because PerformStep
            ' stops at Maximum.
            Form1.ToolStripProgressBar1.Visible = True
            Form1.ToolStripProgressBar1.Minimum = 1
            Form1.ToolStripProgressBar1.Maximum = LineCount
            Form1.ToolStripProgressBar1.Value = 1
            Form1.ToolStripProgressBar1.Step = 1
            Form1.ToolStripStatusLabel1.Text = "処理しています..."
            ' Lets the form repaint the bar and the status text before the long synchronous scan
            ' blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            ' Both lists are emptied, so afterwards they hold only flagged products rather than
            ' the full product list.
            Form1.ListBox3.Items.Clear()
            Form1.ListBox5.Items.Clear()

            If My.Computer.FileSystem.FileExists(File2) = True Then
                Try
                    FileOpen(1, File2, OpenMode.Input)
                    Do Until EOF(1)
                        StrBuff = LineInput(1)
                        ' Each product line needs at least 11 comma fields because field 10 is
                        ' read. A shorter line raises an index error, which the outer handler
                        ' reports before leaving the sub.
                        Dim BuffArray1() As String = Split(StrBuff, ",")
                        ' Reset for every product. Each unresolved reference in field 5 or field
                        ' 10 adds one to IngCheck.
                        IngCheck = 0
                        IngCheck2 = 0
                        If BuffArray1(5) <> "" Then
                            ' Each "<>"-separated entry is looked up on its own. For example,
                            ' "A#1<>B#2" gives the entries "A#1" and "B#2".
                            Dim BuffArray2() As String = Split(BuffArray1(5), "<>")
                            IncaseDelledButSomething = 0
                            For Each val As String In BuffArray2
                                PreIngCheck = 0
                                ' Each entry must contain "#", and each scanned line must contain
                                ' at least one comma. VB's And evaluates both comparisons, so a
                                ' missing index 1 on either side throws, and the handler shows the
                                ' message and leaves the sub.
                                Dim BuffArray4() As String = Split(val, "#")
                                Try
                                    ' File and File6 are reopened and read from the start for
                                    ' every entry. The cost is therefore one full pass over both
                                    ' files per reference.
                                    If My.Computer.FileSystem.FileExists(File) = True Then
                                        FileOpen(3, File, OpenMode.Input)
                                        Do Until EOF(3)
                                            IngStrBuff = LineInput(3)
                                            Dim IngBuffArray1() As String = Split(IngStrBuff, ",")
                                            Try
                                                If IngBuffArray1(0) = BuffArray4(0) And IngBuffArray1(1) = BuffArray4(1) Then
                                                    PreIngCheck = PreIngCheck + 1
                                                End If
                                            Catch ex As Exception
                                                MsgBox(ex.Message)
                                                Exit Sub
                                            End Try
                                        Loop
                                    End If
                                    ' A reference also counts as found when it names a house-made
                                    ' ingredient listed in File6.
                                    If My.Computer.FileSystem.FileExists(File6) = True Then
                                        FileOpen(32, File6, OpenMode.Input)
                                        Do Until EOF(32)
                                            IngStrBuff = LineInput(32)
                                            Dim IngBuffArray1() As String = Split(IngStrBuff, ",")
                                            Try
                                                If IngBuffArray1(0) = BuffArray4(0) And IngBuffArray1(1) = BuffArray4(1) Then
                                                    PreIngCheck = PreIngCheck + 1
                                                End If
                                            Catch ex As Exception
                                                MsgBox(ex.Message)
                                                Exit Sub
                                            End Try
                                        Loop
                                    End If
                                    ' This test sits outside both FileExists blocks. If File and
                                    ' File6 are both missing, every reference counts as
                                    ' unresolved. With "A#1<>B#2", where only "A,1,..." exists,
                                    ' IngCheck ends at 1.
                                    If PreIngCheck = 0 Then
                                        IngCheck = IngCheck + 1
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                    Exit Sub
                                Finally
                                    ' Because these closes are in Finally, they also run on the
                                    ' Exit Sub in the catches. File numbers 3 and 32 are then free
                                    ' for the next entry.
                                    FileClose(3)
                                    FileClose(32)
                                End Try
                            Next
                        End If
                        ' Field 10 is checked the same way using file numbers 4 and 42, and its
                        ' misses add to the same IngCheck count.
                        If BuffArray1(10) <> "" Then
                            Dim BuffArray3() As String = Split(BuffArray1(10), "<>")
                            For Each val As String In BuffArray3
                                PreIngCheck2 = 0
                                Dim BuffArray5() As String = Split(val, "#")
                                Try
                                    If My.Computer.FileSystem.FileExists(File) = True Then
                                        FileOpen(4, File, OpenMode.Input)
                                        Do Until EOF(4)
                                            IngStrBuff = LineInput(4)
                                            Dim IngBuffArray2() As String = Split(IngStrBuff, ",")

                                            ' Unlike the field-5 scan, there is no local handler
                                            ' here. An index error falls through to the catch
                                            ' below, which also ends the check.
                                            If IngBuffArray2(0) = BuffArray5(0) And IngBuffArray2(1) = BuffArray5(1) Then
                                                PreIngCheck2 = PreIngCheck2 + 1
                                            End If
                                        Loop
                                    End If
                                    If My.Computer.FileSystem.FileExists(File6) = True Then
                                        FileOpen(42, File6, OpenMode.Input)
                                        Do Until EOF(42)
                                            IngStrBuff = LineInput(42)
                                            Dim IngBuffArray2() As String = Split(IngStrBuff, ",")

                                            If IngBuffArray2(0) = BuffArray5(0) And IngBuffArray2(1) = BuffArray5(1) Then
                                                PreIngCheck2 = PreIngCheck2 + 1
                                            End If
                                        Loop
                                    End If
                                    If PreIngCheck2 = 0 Then
                                        IngCheck = IngCheck + 1
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                    Exit Sub
                                Finally
                                    FileClose(4)
                                    FileClose(42)
                                End Try
                            Next
                        End If
                        ' Field 2 decides the list: non-empty goes to ListBox3, empty goes to
                        ' ListBox5. Items read "field2,field0,field1▼", so a product
                        ' "P1,Cake,X,..." becomes "X,P1,Cake▼", and with an empty field 2 it
                        ' becomes ",P1,Cake▼".
                        If BuffArray1(2) <> "" Then
                            If IngCheck > 0 Or IngCheck2 > 0 Then
                                Form1.ListBox3.Items.Add(BuffArray1(2) & "," & BuffArray1(0) & "," & BuffArray1(1) & "▼")
                            End If
                        Else
                            If IngCheck > 0 Or IngCheck2 > 0 Then
                                Form1.ListBox5.Items.Add(BuffArray1(2) & "," & BuffArray1(0) & "," & BuffArray1(1) & "▼")
                            End If

                        End If
                        ' Steps once per product line, whether flagged or not, so the bar reaches
                        ' LineCount.
                        Form1.ToolStripProgressBar1.PerformStep()

                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(1)
                End Try
            End If

            ' Form16 receives split parts 1 and 2 of each item, with ListBox3 entries first. For
            ' example, "X,P1,Cake▼" becomes "P1,Cake▼".
            Form16.ListBox1.Items.Clear()

            For Each i In Form1.ListBox3.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form16.ListBox1.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next

            For Each i In Form1.ListBox5.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form16.ListBox1.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next
            Form1.ToolStripProgressBar1.Visible = False
            Form1.ToolStripStatusLabel1.Text = "完了しました。"

            ' With no flagged products, the sub ends after a message and leaves the completion
            ' text in the status label. Otherwise it reports the count and shows Form16.
            If Form16.ListBox1.Items.Count() = 0 Then
                MsgBox("使用原材料、自家製原材料が削除された製品はありませんでした。")
                Exit Sub
            End If

            MsgBox("使用原材料、自家製原材料が削除された製品が" & Form16.ListBox1.Items.Count() & "アイテムありました。")
            Form1.ToolStripProgressBar1.Visible = False
            ' MsgBox blocks, so the status text is cleared only after the user closes the count
            ' message.
            Form1.ToolStripStatusLabel1.Text = ""
            Form16.Show()
            Form16.Activate()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds Form1's ingredient lists without any deletion check. Rows from File6 and from File
    ''' are sorted by field 2 into ListBox4 (non-empty) or ListBox6 (empty). ListBox2 then gets a
    ''' two-part view of both lists.
    ''' </summary>
    Sub Genzairyo_Load()

        Try
            Form1.ListBox4.Items.Clear()
            Form1.ListBox6.Items.Clear()
            Form1.ListBox2.Items.Clear()
            If My.Computer.FileSystem.FileExists(File6) = True Then
                FileOpen(2, File6, OpenMode.Input)
                Do Until EOF(2)
                    StrBuff = LineInput(2)
                    Dim BuffArray() As String = Split(StrBuff, ",")
                    If BuffArray(2) <> "" Then
                        ' File6 items start with field 2 and end with JikaAddWord, which sets
                        ' house-made entries apart from File entries.
                        Form1.ListBox4.Items.Add(BuffArray(2) & "," & BuffArray(0) & "," & BuffArray(1) & JikaAddWord)
                    Else
                        Form1.ListBox6.Items.Add(BuffArray(2) & "," & BuffArray(0) & "," & BuffArray(1) & JikaAddWord)
                    End If
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(2)
        End Try

        Try
            If My.Computer.FileSystem.FileExists(File) = True Then
                FileOpen(4, File, OpenMode.Input)
                Do Until EOF(4)
                    StrBuff = LineInput(4)
                    Dim BuffArray() As String = Split(StrBuff, ",")
                    ' File rows are placed according to field 2 but start with field 6, so each
                    ' File line needs at least seven comma fields.
                    If BuffArray(2) <> "" Then
                        Form1.ListBox4.Items.Add(BuffArray(6) & "," & BuffArray(0) & "," & BuffArray(1))
                    Else
                        Form1.ListBox6.Items.Add(BuffArray(6) & "," & BuffArray(0) & "," & BuffArray(1))
                    End If
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(4)
        End Try

        ' ListBox2 takes split parts 1 and 2 of each item, ListBox4 before ListBox6. For example,
        ' "X,A,Flour" becomes "A,Flour". A File6 item keeps JikaAddWord on its second part as long
        ' as that suffix contains no comma.
        Try
            For Each i In Form1.ListBox4.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form1.ListBox2.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next
            For Each i In Form1.ListBox6.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form1.ListBox2.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next
            Form1.ListBox2.SelectedItem = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Flags house-made ingredient lines in File6 whose field 5 references an ingredient not found
    ''' in File. Unlike the product check, File6 itself is not searched. Flagged lines replace the
    ''' contents of ListBox4 and ListBox6 and are then copied to Form17.
    ''' </summary>
    Sub Genzairyo_Load_Include_Deled_Check()

        ' Counts File6 lines to size the progress bar. A missing or empty File6 ends the check at
        ' the message below.
        Dim LineCount As Integer = 0

        Try
            If My.Computer.FileSystem.FileExists(File6) = True Then
                FileOpen(1, File6, OpenMode.Input)
                Do Until EOF(1)
                    StrBuff = LineInput(1)
                    LineCount = LineCount + 1
                Loop
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(1)
        End Try

        If LineCount = 0 Then
            MsgBox("自家製原材料がひとつも登録されていません。")
            Exit Sub
        End If

        Try

            Form1.ToolStripProgressBar1.Visible = True
            Form1.ToolStripProgressBar1.Minimum = 1
            Form1.ToolStripProgressBar1.Maximum = LineCount
            Form1.ToolStripProgressBar1.Value = 1
            Form1.ToolStripProgressBar1.Step = 1
            Form1.ToolStripStatusLabel1.Text = "処理しています..."
            System.Windows.Forms.Application.DoEvents()

            Form1.ListBox4.Items.Clear()
            Form1.ListBox6.Items.Clear()

            If My.Computer.FileSystem.FileExists(File6) = True Then
                Try
                    FileOpen(2, File6, OpenMode.Input)
                    Do Until EOF(2)
                        StrBuff = LineInput(2)
                        Dim BuffArray1() As String = Split(StrBuff, ",")
                        ' Reset for every house-made line. It counts the references in field 5
                        ' that have no match in File.
                        IngCheck = 0

                        ' Each File6 line needs at least six comma fields for this read, otherwise
                        ' the outer handler ends the check.
                        If BuffArray1(5) <> "" Then
                            Dim BuffArray2() As String = Split(BuffArray1(5), "<>")
                            For Each val As String In BuffArray2
                                PreIngCheck = 0
                                Dim BuffArray4() As String = Split(val, "#")
                                Try
                                    If My.Computer.FileSystem.FileExists(File) = True Then
                                        FileOpen(3, File, OpenMode.Input)
                                        Do Until EOF(3)
                                            IngStrBuff = LineInput(3)
                                            Dim IngBuffArray1() As String = Split(IngStrBuff, ",")
                                            ' Uses the same rule as the product check: both "#"
                                            ' parts of the entry must equal the first two comma
                                            ' fields of a File line.
                                            If IngBuffArray1(0) = BuffArray4(0) And IngBuffArray1(1) = BuffArray4(1) Then
                                                PreIngCheck = PreIngCheck + 1
                                            End If
                                        Loop
                                        ' This miss test sits inside the FileExists block. When
                                        ' File is absent, no reference is counted and nothing gets
                                        ' flagged, which is the opposite of the product check.
                                        If PreIngCheck = 0 Then
                                            IngCheck = IngCheck + 1
                                        End If
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                    Exit Sub
                                Finally
                                    FileClose(3)
                                End Try
                            Next
                        End If

                        If BuffArray1(2) <> "" Then
                            If IngCheck > 0 Then
                                ' Items read "field2,field0,field1" followed by JikaAddWord and
                                ' then "▼". For example, "X,H1,Sauce" gains the suffix and the
                                ' mark.
                                Form1.ListBox4.Items.Add(BuffArray1(2) & "," & BuffArray1(0) & "," & BuffArray1(1) & JikaAddWord & "▼")
                            End If
                        Else
                            If IngCheck > 0 Then
                                Form1.ListBox6.Items.Add(BuffArray1(2) & "," & BuffArray1(0) & "," & BuffArray1(1) & JikaAddWord & "▼")
                            End If
                        End If
                        ' Steps once per house-made line, matching LineCount from the counting pass.
                        Form1.ToolStripProgressBar1.PerformStep()
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(2)
                End Try
            End If


            ' Form17 receives split parts 1 and 2 of every flagged item, with ListBox4 entries
            ' before ListBox6.
            Form17.ListBox1.Items.Clear()

            For Each i In Form1.ListBox4.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form17.ListBox1.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next

            For Each i In Form1.ListBox6.Items
                Dim BuffArray2() As String = Split(i, ",")
                Form17.ListBox1.Items.Add(BuffArray2(1) & "," & BuffArray2(2))
            Next

            Form1.ToolStripProgressBar1.Visible = False
            Form1.ToolStripStatusLabel1.Text = "完了しました。"

            ' ListBox2 is not rebuilt here, so it still shows the full list from the last
            ' Genzairyo_Load while ListBox4 and ListBox6 hold only flagged entries.
            If Form17.ListBox1.Items.Count() = 0 Then
                MsgBox("使用原材料が削除された自家製原材料はありませんでした。")
                Form1.ToolStripStatusLabel1.Text = ""
                Exit Sub
            End If

            MsgBox("使用原材料が削除された自家製原材料が" & Form17.ListBox1.Items.Count() & "アイテムありました。")
            ' In this check the status text is cleared in both outcomes, after the message box
            ' closes.
            Form1.ToolStripStatusLabel1.Text = ""
            Form17.Show()
            Form17.Activate()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

End Module
