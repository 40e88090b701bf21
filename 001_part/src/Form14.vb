''' <summary>
''' Lets the user find an entry in one of Form13's combo boxes by typing part of its text, then
''' selects the entry they confirm. The code in TextBox2, from "39" to "53", picks the target list:
''' the code minus 38 gives the ComboBox number, so "39" searches ComboBox1 and "53" searches
''' ComboBox15. Each code has its own copy of the same block. The block counts the list, walks it
''' with a substring test and asks Yes/No/Cancel at every hit. It finally writes the accepted text
''' into Form13's SelectedItem. No state lives on this form; the only shared state is Form13's
''' default instance.
''' </summary>
Public Class Form14
    ''' <summary>
    ''' The result is a side effect on Form13, not a return value. It is a changed selection when
    ''' the user accepts a hit, or a message box otherwise. The fifteen If blocks are tested one
    ''' after another, but TextBox2.Text can equal only one code, so at most one block runs per
    ''' click. Any other value, including an empty TextBox2, falls through every test and the click
    ''' does nothing at all, not even the empty-search warning.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Code "39" targets ComboBox1. The blocks below differ only in the suffix on their locals
        ' and in which Form13 combo box they read and set.
        If TextBox2.Text = "39" Then
            ' This is the text of the item being looked at. When the search loop ends with Exit
            ' For, it still holds the accepted item, which is why it is used for the selection
            ' afterwards.
            Dim str39 As String = ""
            ' The flag is "yes" only while the item just examined matched. Together with the
            ' loop's exit path, it decides between selecting and reporting no match.
            Dim str39_2 As String = ""

            ' The empty-search check sits inside each code's block, so it fires only after a valid
            ' code has been entered. InStr with an empty search string returns 1 for every item,
            ' so without this guard every entry would be offered as a hit.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            ' The first pass only counts the entries. The search pass needs this count to
            ' recognise when the item the user just declined was the last one. The assignment to
            ' str39 in this loop is overwritten before it is read.
            Dim total39 As Integer = 0
            For Each p39 In Form13.ComboBox1.Items
                str39 = CStr(p39)
                total39 = total39 + 1
            Next

            Dim n39 As Integer = 0
            ' In the second pass, n39 is the 1-based position of the current item, so n39 =
            ' total39 exactly when the loop is on the final entry.
            For Each p39 In Form13.ComboBox1.Items
                str39 = CStr(p39)
                n39 = n39 + 1
                ' The flag is cleared for every item, not just once before the loop. If a hit is
                ' declined and later items do not match, the flag ends up empty and the block
                ' reports no match instead of selecting the declined text. Example with items
                ' "rice flour", "salt" and a search for "rice": No on item 1 leaves the flag
                ' "yes", then item 2 clears it, so after the loop the not-found branch runs.
                str39_2 = ""
                ' InStr returns the 1-based position of TextBox1.Text inside the item, or 0 when
                ' absent. Any position counts as a hit. Example: searching "salt" in "sea salt"
                ' returns 5, so it matches; searching "salt" in "sugar" returns 0 and the item is
                ' skipped.
                If InStr(str39, TextBox1.Text) > 0 Then
                    str39_2 = "yes"
                    ' Each hit gets its own three-button dialog. Yes accepts this item, No moves
                    ' on to the next one, and Cancel (or closing the dialog) abandons the whole
                    ' search.
                    Dim ret39 As MsgBoxResult = MsgBox("[" & str39 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str39 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret39 = vbYes Then
                        ' Leaving the loop here keeps both str39 and the "yes" flag as they are,
                        ' so the check after the loop selects exactly this item.
                        Exit For
                    ElseIf ret39 = vbNo Then
                        ' A No on the final entry means nothing is left to offer. The block
                        ' reports no match and exits right away rather than falling through to the
                        ' check after the loop. Example: with 3 items and a hit on item 3, n39 = 3
                        ' = total39, so this branch runs.
                        If total39 = n39 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        ' Any answer other than Yes or No ends the click handler with Form13's
                        ' selection left untouched.
                        Exit Sub
                    End If
                End If
            Next
            ' The flag is "yes" after the loop only when the last item examined matched and was
            ' accepted. Trace with items "rice flour", "salt", "rice bran" and a search for
            ' "rice": No at item 1 (n39 = 1 ≠ 3) continues, item 2 clears the flag, item 3 matches
            ' and Yes exits the loop, so "rice bran" is selected.
            If str39_2 = "yes" Then
                ' Setting SelectedItem to the text picks the Form13 entry equal to that string.
                ' This also raises that combo box's selection-changed handling, if Form13 has any.
                Form13.ComboBox1.SelectedItem = str39
            Else
                ' This path is also reached when the list is empty. Neither loop runs, the flag
                ' stays "", and the user gets the no-match message.
                MsgBox("見つかりませんでした。" & str39_2, vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "40" repeats the steps of the "39" block against ComboBox2.
        If TextBox2.Text = "40" Then
            Dim str40 As String = ""
            Dim str40_2 As String = ""

            ' As in every block, the empty-search test comes after the code check, so a blank
            ' TextBox1 is reported only for codes 39 to 53.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total40 As Integer = 0
            ' The count comes from a full pass rather than Items.Count, but the resulting number
            ' is the same and is compared with n40 below.
            For Each p40 In Form13.ComboBox2.Items
                str40 = CStr(p40)
                total40 = total40 + 1
            Next

            Dim n40 As Integer = 0
            For Each p40 In Form13.ComboBox2.Items
                str40 = CStr(p40)
                n40 = n40 + 1
                ' The per-item reset means only an accepted hit survives to the check after the
                ' loop, exactly as in the first block.
                str40_2 = ""
                If InStr(str40, TextBox1.Text) > 0 Then
                    str40_2 = "yes"
                    Dim ret40 As MsgBoxResult = MsgBox("[" & str40 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str40 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret40 = vbYes Then
                        Exit For
                    ElseIf ret40 = vbNo Then
                        ' For a ComboBox2 holding two items where only item 2 matches, a No gives
                        ' n40 = 2 = total40, so the not-found message shows and the handler exits.
                        If total40 = n40 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str40_2 = "yes" Then
                ' ComboBox2 receives the accepted text; the other Form13 combo boxes are not
                ' touched by this click.
                Form13.ComboBox2.SelectedItem = str40
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "41" searches ComboBox3 with the same count, search and confirm sequence.
        If TextBox2.Text = "41" Then
            Dim str41 As String = ""
            Dim str41_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total41 As Integer = 0
            For Each p41 In Form13.ComboBox3.Items
                str41 = CStr(p41)
                ' total41 ends equal to the number of entries in ComboBox3, and stays 0 when the
                ' list is empty.
                total41 = total41 + 1
            Next

            Dim n41 As Integer = 0
            For Each p41 In Form13.ComboBox3.Items
                str41 = CStr(p41)
                n41 = n41 + 1
                str41_2 = ""
                ' The test is a plain substring search, not a prefix or whole-word match. Typing
                ' one character can therefore offer many entries in turn.
                If InStr(str41, TextBox1.Text) > 0 Then
                    str41_2 = "yes"
                    Dim ret41 As MsgBoxResult = MsgBox("[" & str41 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str41 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret41 = vbYes Then
                        Exit For
                    ElseIf ret41 = vbNo Then
                        ' This shortcut applies only when the declined hit is the final entry. A
                        ' declined hit earlier in the list keeps the loop running.
                        If total41 = n41 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str41_2 = "yes" Then
                Form13.ComboBox3.SelectedItem = str41
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "42" searches ComboBox4.
        If TextBox2.Text = "42" Then
            Dim str42 As String = ""
            Dim str42_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total42 As Integer = 0
            For Each p42 In Form13.ComboBox4.Items
                str42 = CStr(p42)
                total42 = total42 + 1
            Next

            Dim n42 As Integer = 0
            For Each p42 In Form13.ComboBox4.Items
                str42 = CStr(p42)
                n42 = n42 + 1
                str42_2 = ""
                ' Entries are converted with CStr before the test, so the search sees their text
                ' form, and that converted text is what gets written back to SelectedItem.
                If InStr(str42, TextBox1.Text) > 0 Then
                    str42_2 = "yes"
                    Dim ret42 As MsgBoxResult = MsgBox("[" & str42 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str42 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret42 = vbYes Then
                        Exit For
                    ElseIf ret42 = vbNo Then
                        ' When the user declines the last entry here, both n42 and total42 equal
                        ' the list size, for example 5 and 5, so the search ends with the
                        ' not-found message.
                        If total42 = n42 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str42_2 = "yes" Then
                Form13.ComboBox4.SelectedItem = str42
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "43" searches ComboBox5.
        If TextBox2.Text = "43" Then
            Dim str43 As String = ""
            Dim str43_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total43 As Integer = 0
            For Each p43 In Form13.ComboBox5.Items
                str43 = CStr(p43)
                total43 = total43 + 1
            Next

            Dim n43 As Integer = 0
            For Each p43 In Form13.ComboBox5.Items
                str43 = CStr(p43)
                n43 = n43 + 1
                str43_2 = ""
                If InStr(str43, TextBox1.Text) > 0 Then
                    str43_2 = "yes"
                    Dim ret43 As MsgBoxResult = MsgBox("[" & str43 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str43 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret43 = vbYes Then
                        ' Exit For skips the remaining entries, so a second matching item further
                        ' down is never offered once one is accepted.
                        Exit For
                    ElseIf ret43 = vbNo Then
                        If total43 = n43 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str43_2 = "yes" Then
                ' ComboBox5 is changed only when a hit was accepted with Yes.
                Form13.ComboBox5.SelectedItem = str43
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "44" searches ComboBox6.
        If TextBox2.Text = "44" Then
            Dim str44 As String = ""
            Dim str44_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total44 As Integer = 0
            For Each p44 In Form13.ComboBox6.Items
                str44 = CStr(p44)
                total44 = total44 + 1
            Next

            Dim n44 As Integer = 0
            For Each p44 In Form13.ComboBox6.Items
                str44 = CStr(p44)
                n44 = n44 + 1
                ' Without this reset, a declined earlier hit would still mark the search as
                ' successful, and str44 would then be the last entry in the list, not the one the
                ' user saw.
                str44_2 = ""
                If InStr(str44, TextBox1.Text) > 0 Then
                    str44_2 = "yes"
                    Dim ret44 As MsgBoxResult = MsgBox("[" & str44 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str44 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret44 = vbYes Then
                        Exit For
                    ElseIf ret44 = vbNo Then
                        If total44 = n44 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str44_2 = "yes" Then
                Form13.ComboBox6.SelectedItem = str44
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "45" searches ComboBox7; 45 minus 38 gives 7.
        If TextBox2.Text = "45" Then
            Dim str45 As String = ""
            Dim str45_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total45 As Integer = 0
            For Each p45 In Form13.ComboBox7.Items
                str45 = CStr(p45)
                total45 = total45 + 1
            Next

            Dim n45 As Integer = 0
            For Each p45 In Form13.ComboBox7.Items
                str45 = CStr(p45)
                n45 = n45 + 1
                str45_2 = ""
                ' Example: searching "oil" in a ComboBox7 holding "olive oil", "vinegar", "sesame
                ' oil" offers items 1 and 3 in turn. Item 2 is skipped because InStr returns 0 for
                ' it.
                If InStr(str45, TextBox1.Text) > 0 Then
                    str45_2 = "yes"
                    Dim ret45 As MsgBoxResult = MsgBox("[" & str45 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str45 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret45 = vbYes Then
                        Exit For
                    ElseIf ret45 = vbNo Then
                        If total45 = n45 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str45_2 = "yes" Then
                Form13.ComboBox7.SelectedItem = str45
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "46" searches ComboBox8.
        If TextBox2.Text = "46" Then
            Dim str46 As String = ""
            Dim str46_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total46 As Integer = 0
            For Each p46 In Form13.ComboBox8.Items
                str46 = CStr(p46)
                total46 = total46 + 1
            Next

            Dim n46 As Integer = 0
            For Each p46 In Form13.ComboBox8.Items
                str46 = CStr(p46)
                n46 = n46 + 1
                str46_2 = ""
                If InStr(str46, TextBox1.Text) > 0 Then
                    str46_2 = "yes"
                    Dim ret46 As MsgBoxResult = MsgBox("[" & str46 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str46 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret46 = vbYes Then
                        Exit For
                    ElseIf ret46 = vbNo Then
                        ' A No on the last of, say, 4 entries gives n46 = 4 = total46 and ends the
                        ' search here.
                        If total46 = n46 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str46_2 = "yes" Then
                Form13.ComboBox8.SelectedItem = str46
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "47" searches ComboBox9.
        If TextBox2.Text = "47" Then
            Dim str47 As String = ""
            Dim str47_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total47 As Integer = 0
            For Each p47 In Form13.ComboBox9.Items
                str47 = CStr(p47)
                total47 = total47 + 1
            Next

            Dim n47 As Integer = 0
            For Each p47 In Form13.ComboBox9.Items
                str47 = CStr(p47)
                n47 = n47 + 1
                str47_2 = ""
                If InStr(str47, TextBox1.Text) > 0 Then
                    str47_2 = "yes"
                    Dim ret47 As MsgBoxResult = MsgBox("[" & str47 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str47 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret47 = vbYes Then
                        Exit For
                    ElseIf ret47 = vbNo Then
                        If total47 = n47 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        ' Cancel leaves ComboBox9's current selection as it was before the click.
                        Exit Sub
                    End If
                End If
            Next
            If str47_2 = "yes" Then
                Form13.ComboBox9.SelectedItem = str47
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "48" searches ComboBox10.
        If TextBox2.Text = "48" Then
            Dim str48 As String = ""
            Dim str48_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total48 As Integer = 0
            For Each p48 In Form13.ComboBox10.Items
                str48 = CStr(p48)
                total48 = total48 + 1
            Next

            Dim n48 As Integer = 0
            For Each p48 In Form13.ComboBox10.Items
                str48 = CStr(p48)
                n48 = n48 + 1
                str48_2 = ""
                If InStr(str48, TextBox1.Text) > 0 Then
                    str48_2 = "yes"
                    Dim ret48 As MsgBoxResult = MsgBox("[" & str48 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str48 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret48 = vbYes Then
                        Exit For
                    ElseIf ret48 = vbNo Then
                        If total48 = n48 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            ' Reaching Next without Exit For always leaves the flag describing the final entry
            ' only. A match there that was declined has already exited through the last-item
            ' check, so this test is true only after a Yes.
            If str48_2 = "yes" Then
                Form13.ComboBox10.SelectedItem = str48
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "49" searches ComboBox11.
        If TextBox2.Text = "49" Then
            Dim str49 As String = ""
            Dim str49_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total49 As Integer = 0
            For Each p49 In Form13.ComboBox11.Items
                str49 = CStr(p49)
                total49 = total49 + 1
            Next

            Dim n49 As Integer = 0
            For Each p49 In Form13.ComboBox11.Items
                str49 = CStr(p49)
                n49 = n49 + 1
                str49_2 = ""
                ' The search text is read from TextBox1 on every comparison, so the same string is
                ' used for the whole pass.
                If InStr(str49, TextBox1.Text) > 0 Then
                    str49_2 = "yes"
                    Dim ret49 As MsgBoxResult = MsgBox("[" & str49 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str49 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret49 = vbYes Then
                        Exit For
                    ElseIf ret49 = vbNo Then
                        If total49 = n49 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str49_2 = "yes" Then
                Form13.ComboBox11.SelectedItem = str49
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "50" searches ComboBox12.
        If TextBox2.Text = "50" Then
            Dim str50 As String = ""
            Dim str50_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total50 As Integer = 0
            For Each p50 In Form13.ComboBox12.Items
                str50 = CStr(p50)
                total50 = total50 + 1
            Next

            Dim n50 As Integer = 0
            For Each p50 In Form13.ComboBox12.Items
                str50 = CStr(p50)
                n50 = n50 + 1
                str50_2 = ""
                If InStr(str50, TextBox1.Text) > 0 Then
                    str50_2 = "yes"
                    Dim ret50 As MsgBoxResult = MsgBox("[" & str50 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str50 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret50 = vbYes Then
                        Exit For
                    ElseIf ret50 = vbNo Then
                        ' With ComboBox12 holding 1 item that matches, a No gives n50 = 1 =
                        ' total50, so the not-found message appears right after the dialog.
                        If total50 = n50 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str50_2 = "yes" Then
                Form13.ComboBox12.SelectedItem = str50
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "51" searches ComboBox13.
        If TextBox2.Text = "51" Then
            Dim str51 As String = ""
            Dim str51_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total51 As Integer = 0
            For Each p51 In Form13.ComboBox13.Items
                str51 = CStr(p51)
                total51 = total51 + 1
            Next

            Dim n51 As Integer = 0
            For Each p51 In Form13.ComboBox13.Items
                str51 = CStr(p51)
                n51 = n51 + 1
                str51_2 = ""
                If InStr(str51, TextBox1.Text) > 0 Then
                    str51_2 = "yes"
                    Dim ret51 As MsgBoxResult = MsgBox("[" & str51 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str51 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret51 = vbYes Then
                        Exit For
                    ElseIf ret51 = vbNo Then
                        If total51 = n51 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            ' As in every block, the selection is made only after the loop, from the text held in
            ' str51.
            If str51_2 = "yes" Then
                Form13.ComboBox13.SelectedItem = str51
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "52" searches ComboBox14.
        If TextBox2.Text = "52" Then
            Dim str52 As String = ""
            Dim str52_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total52 As Integer = 0
            For Each p52 In Form13.ComboBox14.Items
                str52 = CStr(p52)
                total52 = total52 + 1
            Next

            Dim n52 As Integer = 0
            For Each p52 In Form13.ComboBox14.Items
                str52 = CStr(p52)
                n52 = n52 + 1
                str52_2 = ""
                If InStr(str52, TextBox1.Text) > 0 Then
                    str52_2 = "yes"
                    Dim ret52 As MsgBoxResult = MsgBox("[" & str52 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str52 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret52 = vbYes Then
                        Exit For
                    ElseIf ret52 = vbNo Then
                        ' Declining the final entry ends the handler here. Without this check, a
                        ' No on a matching last item would leave the flag "yes", and the selection
                        ' would be made anyway.
                        If total52 = n52 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            If str52_2 = "yes" Then
                Form13.ComboBox14.SelectedItem = str52
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code "53" is the highest code handled and searches ComboBox15. Any larger code matches
        ' no block.
        If TextBox2.Text = "53" Then
            Dim str53 As String = ""
            Dim str53_2 As String = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If

            Dim total53 As Integer = 0
            For Each p53 In Form13.ComboBox15.Items
                str53 = CStr(p53)
                total53 = total53 + 1
            Next

            Dim n53 As Integer = 0
            For Each p53 In Form13.ComboBox15.Items
                str53 = CStr(p53)
                n53 = n53 + 1
                str53_2 = ""
                ' The hit test, the dialog and the per-item flag reset work as in the first block,
                ' here over ComboBox15.
                If InStr(str53, TextBox1.Text) > 0 Then
                    str53_2 = "yes"
                    Dim ret53 As MsgBoxResult = MsgBox("[" & str53 & "]が見つかりました。この原材料を入力しますか？" & vbNewLine & vbNewLine & "[" & str53 & "]を入力する場合は[はい]をクリックしてください。" & vbNewLine & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbNewLine & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If ret53 = vbYes Then
                        Exit For
                    ElseIf ret53 = vbNo Then
                        If total53 = n53 Then
                            MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Next
            ' This is the last block, so after it the handler ends whether or not anything was
            ' selected.
            If str53_2 = "yes" Then
                Form13.ComboBox15.SelectedItem = str53
            Else
                MsgBox("見つかりませんでした。", vbOKOnly + vbInformation, "お知らせ")
                Exit Sub
            End If
        End If

    End Sub
End Class
