' Two routines that rewrite comma-separated text files in place: each reads every line through
' file handle 1 into a string, then reopens the same file in output mode as handle 2 and writes
' that string back. ItemSakujo removes the lines of File2 whose first field equals Id, recycles
' the matching image, clears Form1's browser and reloads the list while keeping the selection.
' JikaGenKeisan_WhenGenChanged recomputes several fields of File6 lines whose field 5 refers to
' GenId, using the StShow values set by JikaGenKeisan. Both use the module-level File2, File6,
' StrBuff and Dir, and end every rewritten line with the same fixed last field.
Partial Module Module1


    '共通変数

    '表示用変数



    'パス

    Public Sub ItemSakujo(ByVal Id As String)


        Dim checkTextFlg As MsgBoxResult

        Try
            ' Any answer other than OK returns before any file is touched.
            checkTextFlg = MsgBox("削除してもよろしいですか？", vbOKCancel, "削除の確認")
            If checkTextFlg <> vbOK Then
                Exit Sub
            End If
            Dim KeptLines As String = ""

            Dim ItemFlg As String = ""
            Dim ItemImage As String = ""

            ' File2 must exist; otherwise the routine stops before any handle is opened.
            If My.Computer.FileSystem.FileExists(File2) = True Then
            Else
                MsgBox("予期せぬエラー")
                Exit Sub
            End If

            'ファイルを開く
            Dim SplitResult() As String

            Try

                ' Handle number 1 is also used by JikaGenKeisan_WhenGenChanged, so it is freed by
                ' the Finally close before the file is reopened.
                FileOpen(1, File2, OpenMode.Input)

                While Not EOF(1)

                    'ファイルの読み込み(1行づつ)
                    StrBuff = LineInput(1)
                    ' Every line needs at least 27 comma fields; a shorter line raises an index
                    ' error that is caught below, and File2 is not rewritten.
                    SplitResult = Split(StrBuff, ",")

                    ' Kept lines are rebuilt from fields 0 to 26 plus the fixed last field, so
                    ' anything after field 26 is replaced; a 28-field line whose field 27 is
                    ' already that marker comes out unchanged.
                    If SplitResult(0) <> Id Then
                        '判定
                        'ファイルをセット
                        KeptLines = KeptLines &
                SplitResult(0) & "," & SplitResult(1) & "," & SplitResult(2) & "," & SplitResult(3) & "," & SplitResult(4) & "," & SplitResult(5) & "," & SplitResult(6) & "," & SplitResult(7) & "," & SplitResult(8) & "," & SplitResult(9) & "," & SplitResult(10) & "," & SplitResult(11) & "," & SplitResult(12) & "," & SplitResult(13) & "," & SplitResult(14) & "," & SplitResult(15) & "," & SplitResult(16) & "," &
                SplitResult(17) & "," & SplitResult(18) & "," & SplitResult(19) & "," & SplitResult(20) & "," & SplitResult(21) & "," & SplitResult(22) & "," & SplitResult(23) & "," & SplitResult(24) & "," & SplitResult(25) & "," & SplitResult(26) & ",削除厳禁" & vbCrLf
                    Else
                        'フラグをたてる。
                        ' The image name is Id followed by field 9. It is sent to the recycle bin
                        ' only after the file has been rewritten without this line.
                        ItemImage = Dir & "\ItemsImage\" & SplitResult(0) & SplitResult(9)
                        ' All lines with this Id are dropped, and ItemImage keeps the path from
                        ' the last one read.
                        ItemFlg = "yes"
                    End If
                End While

            Catch ex As Exception
                ' After a read error the Finally still closes handle 1, and the file is left as it
                ' was.
                MsgBox(ex.Message)
                Exit Sub
            Finally
                '開いてるファイルを, 閉じる.
                FileClose(1)
            End Try


            '消すべきデータがなければ終了
            If ItemFlg <> "yes" Then
                ' Nothing matched, so File2 is not rewritten and no image is removed.
                MsgBox("処理しようとしているデータはすでに削除されています。", vbOKOnly, "お知らせ")
                Exit Sub
            End If

            ' This runs only after handle 1 is closed in the Finally above, because the same file
            ' is reopened here for output. Opening for output truncates it first. If every line
            ' matched Id, KeptLines is empty and the file is left empty.
            Try

                FileOpen(2, File2, OpenMode.Output)

                'データをセット
                Print(2, KeptLines)

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            Finally
                '開いてるファイルを, 閉じる.
                FileClose(2)
            End Try

            ' When no image file exists, nothing is deleted; otherwise it goes to the recycle bin,
            ' only error dialogs are shown and a user cancel is ignored.
            If My.Computer.FileSystem.FileExists(ItemImage) = True Then
                'ファイル削除
                My.Computer.FileSystem.DeleteFile(ItemImage, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            End If


            'データを削除すると、ReNeW2_1でエラーの原因になるため、ReNeW2_1を一旦空にする
            Try
                Form1.WebBrowser1.Navigate("")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            '完了メッセージ
            Try
                MsgBox("削除しました。", vbInformation, "お知らせ")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            '表示を一新し、直前にクリックしていたデータをクリック状態にする
            Try
                Dim i As String

                ' The selected text is saved before Item_Load repopulates ListBox1, then assigned
                ' back so the same entry is selected again if it is still listed.
                i = Form1.ListBox1.SelectedItem
                Item_Load()
                Form1.ListBox1.SelectedItem = i
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        Catch ex As Exception
            ' Catches anything not handled inside, such as a failure of the confirmation dialog.
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' For each File6 line whose field 5 lists GenId, recomputes the cost and nutrition fields;
    ''' other lines are copied unchanged, and the whole file is written back.
    ''' </summary>
    Public Sub JikaGenKeisan_WhenGenChanged(ByVal GenId As String)

        Dim File6str As String = ""
        Dim checkflg As String

        Dim File6strArray() As String

        Try

            ' If File6 is missing, File6str stays empty and the same check below skips the write,
            ' so nothing changes.
            If My.Computer.FileSystem.FileExists(File6) = True Then

                'ファイルを開く
                Dim SplitResult() As String

                FileOpen(1, File6, OpenMode.Input)

                While Not EOF(1)

                    StrBuff = LineInput(1)
                    ' Each line needs at least 43 fields (indices 0 to 42), or the index error
                    ' ends the routine before the write.
                    SplitResult = Split(StrBuff, ",")

                    'セット
                    If SplitResult(33) = "" Then SplitResult(33) = "100"

                    ' A blank field 33 has just been set to "100"; that value is passed to
                    ' JikaGenKeisan and also written back. Field 5 holds entries separated by
                    ' "<>", each keyed by the part before "#".
                    File6strArray = Split(SplitResult(5), "<>")

                    ' Reset for every line, so a match on one line does not carry over; with
                    ' "G1#x<>G2#y" and GenId "G2" the loop sets it to 1.
                    checkflg = 0

                    For Each strEle In File6strArray

                        If Split(strEle, "#")(0) = GenId Then
                            checkflg = 1
                        End If

                    Next

                    '変動しているならば (0)なら自家の原価に増えてないし、変動もしていない
                    If checkflg = 1 Then

                        'セット
                        Call JikaGenKeisan(SplitResult(5), SplitResult(33))
                        ' Fields 10, 15, 17, 19, 21, 23, 25, 27, 29 and 31 take the StShow values,
                        ' the field after each becomes "1000", and field 34 takes
                        ' StShowDai2Genka1; all other fields are copied.
                        File6str = File6str &
    SplitResult(0) & "," & SplitResult(1) & "," & SplitResult(2) & "," & SplitResult(3) & "," & SplitResult(4) & "," & SplitResult(5) & "," & SplitResult(6) & "," & SplitResult(7) & "," & SplitResult(8) & "," & SplitResult(9) & "," & StShowGenka1 & "," & "1000" & "," & SplitResult(12) & "," & SplitResult(13) & "," & SplitResult(14) & "," & StShowCalory1 & "," & "1000" & "," & StShowFat1 & "," & "1000" & "," & StShowSeni1 & "," & "1000" & "," & StShowShio1 & "," & "1000" & "," & StShowTanpaku1 & "," & "1000" & "," & StShowTansui1 & "," & "1000" & "," & StShowYobi11 & "," & "1000" & "," & StShowYobi21 & "," & "1000" & "," & StShowYobi31 & "," & "1000" & "," &
    SplitResult(33) & "," & StShowDai2Genka1 & "," & SplitResult(35) & "," & SplitResult(36) & "," & SplitResult(37) & "," & SplitResult(38) & "," & SplitResult(39) & "," & SplitResult(40) & "," & SplitResult(41) & "," & SplitResult(42) & ",削除厳禁" & vbCrLf

                    Else

                        'セットしない
                        File6str = File6str & SplitResult(0) & "," & SplitResult(1) & "," & SplitResult(2) & "," & SplitResult(3) & "," & SplitResult(4) & "," & SplitResult(5) & "," & SplitResult(6) & "," & SplitResult(7) & "," & SplitResult(8) & "," & SplitResult(9) & "," & SplitResult(10) & "," & SplitResult(11) & "," & SplitResult(12) & "," & SplitResult(13) & "," & SplitResult(14) & "," & SplitResult(15) & "," & SplitResult(16) & "," & SplitResult(17) & "," & SplitResult(18) & "," & SplitResult(19) & "," & SplitResult(20) & "," & SplitResult(21) & "," & SplitResult(22) & "," & SplitResult(23) & "," & SplitResult(24) & "," & SplitResult(25) & "," & SplitResult(26) & "," & SplitResult(27) & "," & SplitResult(28) & "," & SplitResult(29) & "," & SplitResult(30) & "," & SplitResult(31) & "," & SplitResult(32) & "," & SplitResult(33) & "," & SplitResult(34) & "," & SplitResult(35) & "," & SplitResult(36) & "," & SplitResult(37) & "," & SplitResult(38) & "," & SplitResult(39) & "," & SplitResult(40) & "," & SplitResult(41) & "," & SplitResult(42) & ",削除厳禁" & vbCrLf
                    End If
                End While
            End If


        Catch ex As Exception
            ' A read error exits before the write, so File6 keeps its old contents.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            '開いてるファイルを, 閉じる.
            FileClose(1)
        End Try


        Try
            'ファイルに書き込む
            If My.Computer.FileSystem.FileExists(File6) = True Then
                ' Output mode replaces the whole file with File6str.
                FileOpen(2, File6, OpenMode.Output)
                Print(2, File6str)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            '開いてるファイルを, 閉じる.
            FileClose(2)
        End Try


    End Sub


End Module
