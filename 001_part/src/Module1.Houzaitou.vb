Partial Module Module1

    ''' <summary>
    ''' Rebuilds Form1.ListBox15 from File12: one "key,name" &amp; HouAddWord item per packaging line.
    ''' </summary>
    Public Sub Houzaitou_Load()

        ' Each line of File12 needs at least two comma-separated fields. A shorter line raises an
        ' index error, the Catch shows its message, and ListBox15 keeps only the items added
        ' before that line.
        Try
            Form1.ListBox15.Items.Clear()
            If My.Computer.FileSystem.FileExists(File12) = True Then
                FileOpen(5, File12, OpenMode.Input)
                Do Until EOF(5)
                    StrBuff = LineInput(5)
                    Dim BuffArray() As String = Split(StrBuff, ",")
                    ' Only the key and name fields of each record are shown. HouAddWord is joined
                    ' straight onto the name with no separator, so the list text is the key, a
                    ' comma, then the name followed by that word.
                    Form1.ListBox15.Items.Add(BuffArray(0) & "," & BuffArray(1) & HouAddWord)
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally closes file number 5 on the error path as well as the normal path, so a
            ' later call can open the same number again.
            FileClose(5)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the ingredient combos of a home-made ingredient (Form12, Form13) with "" and every raw
    ''' ingredient as "code,name": home-made recipes take raw ingredients only.
    ''' </summary>
    Public Sub GenzairyoCombo_Load(ParamArray Combos() As ComboBox)
        For Each Combo As ComboBox In Combos
            ' The combos are not cleared here, so the blank entry goes after any items they
            ' already hold. Every combo then gets the same items in the same order.
            Combo.Items.Add("")
        Next
        Try
            If My.Computer.FileSystem.FileExists(File) Then
                FileOpen(1, File, OpenMode.Input)
                Do Until EOF(1)
                    ' Each line is read once and added to every combo, so all of them fill in step
                    ' during a single pass over File. A line with fewer than two fields throws,
                    ' and the Catch shows the message.
                    Dim data = Split(LineInput(1), ",")
                    For Each Combo As ComboBox In Combos
                        Combo.Items.Add(data(0) & "," & data(1))
                    Next
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the packaging record whose key is Id from File12, as GenSakujo does for File. Kept
    ''' records are rewritten as fields 0 to 19 plus the 削除厳禁 marker.
    ''' </summary>
    Public Sub HouzaitouSakujo(Id As String)

        Dim newfile As String = ""
        Dim b As String = ""
        Dim splitrecord As String()
        Dim PkgImage As String = ""
        ' Cancelling the confirmation returns before File12 is opened, so nothing changes.
        If MsgBox("削除してもよろしいですか？", vbOKCancel, "削除の確認") <> vbOK Then
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(File12) = False Then
            MsgBox("処理しようとしているデータはすでに削除されています。", vbOKOnly, "お知らせ")
            Exit Sub
        End If
        Try
            FileOpen(1, File12, OpenMode.Input)
            Do While Not EOF(1)
                StrBuff = LineInput(1)
                splitrecord = Split(StrBuff, ",")
                ' Every line whose key equals Id is dropped, so duplicate keys are all removed.
                ' Kept lines are rebuilt field by field, so each needs at least 20 fields. A
                ' shorter line throws, the Catch shows the error, and the method leaves without
                ' writing anything.
                If Not splitrecord(0) = Id Then
                    newfile &= splitrecord(0) & "," & splitrecord(1) & "," & splitrecord(2) & "," & splitrecord(3) & "," & splitrecord(4) & "," & splitrecord(5) & "," & splitrecord(6) & "," & splitrecord(7) & "," & splitrecord(8) & "," & splitrecord(9) & "," & splitrecord(10) &
                    "," & splitrecord(11) & "," & splitrecord(12) & "," & splitrecord(13) & "," & splitrecord(14) & "," & splitrecord(15) & "," & splitrecord(16) & "," & splitrecord(17) & "," & splitrecord(18) & "," & splitrecord(19) & ",削除厳禁" & vbNewLine
                Else
                    ' b becomes "a" when at least one line matched. If several lines match,
                    ' PkgImage ends up built from the last of them.
                    b = "a"
                    ' The image path joins the record key and field 10 of the same record, inside
                    ' the PkgImage folder under Dir.
                    PkgImage = Dir & "\PkgImage\" & splitrecord(0) & splitrecord(10)
                End If
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(1)
        End Try
        If Not b = "a" Then
            MsgBox("処理しようとしているデータはすでに削除されています。", vbOKOnly, "お知らせ")
            Exit Sub
        End If
        Try
            ' OpenMode.Output replaces File12 with the rebuilt text. It runs only after the whole
            ' file was read without error and a match was found, so a failed read never truncates
            ' the file.
            FileOpen(2, File12, OpenMode.Output)
            Print(2, newfile)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(2)
        End Try
        If My.Computer.FileSystem.FileExists(PkgImage) Then
            ' The image goes to the Recycle Bin rather than being removed outright, and only after
            ' File12 has been rewritten.
            My.Computer.FileSystem.DeleteFile(PkgImage, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
        End If
        MsgBox("削除しました。", vbOKOnly + vbInformation, "お知らせ")
        ' Reloading rebuilds ListBox15 from the rewritten file, so the deleted record disappears
        ' from the list.
        Houzaitou_Load()

    End Sub

End Module
