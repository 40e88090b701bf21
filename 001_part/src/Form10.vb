''' <summary>
''' Search dialog for one raw-material combo box on Form7. TextBox1 holds the keyword. The hidden
''' TextBox2 holds a code from 39 to 70 that picks which combo box is searched; any other code makes
''' the button do nothing.
''' </summary>
Public Class Form10
    ''' <summary>
    ''' The blocks below are separate If statements, not ElseIf. Every path in a block ends in Exit
    ''' Sub except a successful selection. This method never changes TextBox2, so at most one block
    ''' acts per click. Each block rejects an empty keyword, counts the items, walks them offering
    ''' each match, and selects the accepted one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Code 39 searches Form7.ComboBox1. Codes 39 to 53 go to ComboBox1 to ComboBox15 (code
        ' minus 38, e.g. 45 - 38 = 7). Codes 54 to 58 go to ComboBox15_1 to ComboBox15_5. Codes 59
        ' to 70 go to ComboBox16 to ComboBox27 (code minus 43, e.g. 64 - 43 = 21).
        If TextBox2.Text = "39" Then
            ' x is local to this If block. Every code block declares its own x and y, so reusing
            ' the names across blocks causes no clash. For an empty ComboBox1 neither loop assigns
            ' x, and it stays an empty string.
            Dim x As String = ""
            ' y is the only value read after the search loop to choose between selecting and
            ' reporting nothing. It is compared by exact text, so the marker must be spelled "yes"
            ' the same way in both places.
            Dim y As String = ""
            ' An empty keyword must be refused here. InStr returns 1 for an empty search string,
            ' so without this check every item would be offered as a match.
            If TextBox1.Text = "" Then
                ' Only text that is exactly empty is refused. A keyword made only of spaces
                ' passes, and it then matches only items that contain that same run of spaces.
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                ' Leaving here changes nothing on Form7, and TextBox2 keeps its code, so the user
                ' can type a keyword and click again to rerun this same block.
                Exit Sub
            End If
            ' Counting pass: z1 ends equal to the number of items. The loop below uses it to tell
            ' when a declined match is the last item. For an empty combo box z1 stays 0, the
            ' search loop never runs, and the "not found" message is shown.
            Dim z1 As Integer = 0
            ' Form7 is reached through its class name, which is Visual Basic's default form
            ' instance. The items read and the selection made belong to that instance, so the
            ' result is visible only if the Form7 on screen is that instance.
            For Each x In Form7.ComboBox1.Items
                ' When this loop ends, x holds the last item. The search loop reassigns x starting
                ' from the first item, so that leftover value is never read.
                z1 = z1 + 1
            Next
            ' z is the 1-based position of the current item and equals z1 only on the last item.
            Dim z As Integer = 0
            ' x is declared outside the loop, so after Exit For it still holds the accepted item.
            ' Each item is converted to String as it is assigned to x.
            For Each x In Form7.ComboBox1.Items
                ' z rises on every item, matched or not, so it stays a true list position. With
                ' items flour, sugar, rice flour and keyword flour, the two prompts come at z = 1
                ' and z = 3.
                z = z + 1
                ' y is cleared for every item, so it only says whether the current item matched.
                ' After the loop it can be "yes" only when Yes ended the loop.
                y = ""
                ' InStr gives the 1-based position of the keyword in the item, or 0 when it is
                ' absent, so any substring counts: keyword "粉" matches "小麦粉" at position 3. The
                ' comparison follows the Option Compare setting, which is Binary unless set
                ' otherwise. Matches are offered in list order, so three matches mean at most
                ' three prompts.
                If InStr(x, TextBox1.Text) > 0 Then
                    ' The flag is raised before the prompt because the answer decides what happens
                    ' to it. Yes ends the loop with the flag still set; No goes on to the next
                    ' item, where the flag is cleared.
                    y = "yes"
                    ' Yes accepts this item and No moves on to the next match. Cancel stops the
                    ' search with nothing selected. Closing the box or pressing Esc also returns
                    ' Cancel.
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        ' There is no Case Else. A YesNoCancel box returns only Yes, No or Cancel,
                        ' and each of the three is handled.
                        Case MsgBoxResult.Yes
                            ' Exit For keeps x on this item and y at "yes" for the selection after
                            ' the loop.
                            Exit For
                        Case MsgBoxResult.No
                            ' This check is required. If the last item is a match the user
                            ' declines, y is still "yes" when the loop ends, and the code after it
                            ' would select the item just refused. Example: items A, B, C with only
                            ' C matching; No on C gives z = z1 = 3, so "not found" is shown and
                            ' the method exits.
                            If z1 = z Then
                                ' The user sees the same text whether the last match was declined
                                ' or nothing matched at all.
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                ' Nothing follows End Select inside the loop body, so Continue For
                                ' has the same effect as falling through to Next.
                                Continue For
                            End If

                        ' Cancel leaves Form7's current selection unchanged and shows no message.
                        Case MsgBoxResult.Cancel
                            ' Using Exit Sub rather than Exit For is what keeps a cancelled search
                            ' from selecting anything. After Exit For, y would still be "yes" and
                            ' the item in the prompt would be selected.
                            Exit Sub
                    End Select
                End If
            Next
            ' y is "yes" here only after Yes. A declined match followed by non-matching items
            ' leaves y empty, so the "not found" message appears even though matches were shown.
            If y = "yes" Then
                ' Setting SelectedItem picks the entry equal to x and changes the selection on
                ' Form7 directly.
                Form7.ComboBox1.SelectedItem = x
            Else
                ' This branch also covers an empty ComboBox1 and a keyword that no item contains.
                ' In those cases no prompt appears before this message.
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                ' The current selection of Form7.ComboBox1 stays as it was, and none of the later
                ' code tests are evaluated.
                Exit Sub
            End If

        End If
        ' Code 40 searches Form7.ComboBox2 with the same steps. z2 counts the items and z20 is the
        ' current position.
        If TextBox2.Text = "40" Then
            ' A fresh x and y are declared for this block. The variables of the code 39 block are
            ' out of scope here, so no value carries over between searches.
            Dim x As String = ""
            Dim y As String = ""
            ' The code test comes before this keyword test. So with a code outside 39 to 70, even
            ' an empty keyword produces no message at all.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z2 ends as ComboBox2's item count, taken fresh on each click; with three items it is
            ' 3.
            Dim z2 As Integer = 0
            For Each x In Form7.ComboBox2.Items
                z2 = z2 + 1
            Next
            Dim z20 As Integer = 0
            For Each x In Form7.ComboBox2.Items
                z20 = z20 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Worked example: items salt, sugar, salt koji with keyword salt give
                            ' z2 = 3. No on salt at z20 = 1 moves on, since 1 ≠ 3. No on salt koji
                            ' at z20 = 3 equals z2, so the not-found message ends the click.
                            If z2 = z20 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Setting SelectedItem changes ComboBox2's SelectedIndex when the accepted item is
                ' not already selected. Any SelectedIndexChanged handler Form7 has on that control
                ' then runs before this line returns.
                Form7.ComboBox2.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 41 searches Form7.ComboBox3 with the same steps.
        If TextBox2.Text = "41" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z3 As Integer = 0
            ' Items are read through the String variable x, so ComboBox3's entries are tested and
            ' shown by their string form.
            For Each x In Form7.ComboBox3.Items
                z3 = z3 + 1
            Next
            Dim z30 As Integer = 0
            For Each x In Form7.ComboBox3.Items
                z30 = z30 + 1
                y = ""
                ' InStr takes the text to search first and the keyword second. Swapped, it would
                ' instead test whether the keyword contains the whole item name.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Worked example: five items, with matches at positions 2 and 4. No at
                            ' z30 = 2 is not the last item (z3 = 5), so the loop continues. Yes at
                            ' z30 = 4 exits with y = "yes", and item 4 is selected.
                            If z3 = z30 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            ' Cancel at any prompt, first or last, ends the click the same way.
                            ' Items already passed and items not yet reached are not looked at
                            ' again.
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox3.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 42 searches Form7.ComboBox4 with the same steps.
        If TextBox2.Text = "42" Then
            Dim x As String = ""
            Dim y As String = ""
            ' TextBox1 is used as typed, with no trimming. A trailing space in the keyword makes
            ' it match only items where a space follows that text.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z4 As Integer = 0
            For Each x In Form7.ComboBox4.Items
                z4 = z4 + 1
            Next
            Dim z40 As Integer = 0
            For Each x In Form7.ComboBox4.Items
                ' z40 starts at 0 and becomes 1 on the first item, so it reaches z4 exactly on the
                ' last entry of ComboBox4.
                z40 = z40 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' With a one-item list whose item matches, z4 = 1 and z40 = 1.
                            ' Declining that single prompt leads straight to the not-found
                            ' message.
                            If z4 = z40 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' SelectedItem selects the first entry equal to x. If ComboBox4 lists the same
                ' name twice and Yes was clicked on the second copy, the first copy is the one
                ' selected.
                Form7.ComboBox4.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 43 searches Form7.ComboBox5 with the same steps.
        If TextBox2.Text = "43" Then
            Dim x As String = ""
            Dim y As String = ""
            ' Visual Basic's = treats Nothing and an empty string as equal, so a Text of Nothing
            ' would be refused here just like empty text.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z5 As Integer = 0
            For Each x In Form7.ComboBox5.Items
                z5 = z5 + 1
            Next
            Dim z50 As Integer = 0
            For Each x In Form7.ComboBox5.Items
                z50 = z50 + 1
                y = ""
                ' Under Binary comparison each character must match exactly. A lowercase keyword
                ' misses uppercase letters, half-width letters miss their full-width forms, and
                ' hiragana does not match katakana.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' A No on ComboBox5's last item is the one declined case that would
                            ' otherwise fall through with y still "yes". Every earlier No just
                            ' moves on.
                            If z5 = z50 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            ' Cancel on the first prompt leaves ComboBox5 as it was, even when
                            ' later items would also have matched.
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox5.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 44 searches Form7.ComboBox6 with the same steps.
        If TextBox2.Text = "44" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                ' MsgBox with no modal flag opens application-modal. While this notice or any
                ' later prompt is open, the user cannot work in this form or in Form7.
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z6 As Integer = 0
            ' This pass only counts and never tests the keyword. Every item of ComboBox6 is
            ' visited here and then again by the search pass.
            For Each x In Form7.ComboBox6.Items
                z6 = z6 + 1
            Next
            Dim z60 As Integer = 0
            For Each x In Form7.ComboBox6.Items
                z60 = z60 + 1
                y = ""
                ' A keyword longer than an item cannot occur in it. InStr then returns 0, and the
                ' item is skipped with no prompt.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: ComboBox6 has 2 items and only the first matches. No at z60
                            ' = 1 gives 1 ≠ 2, so the loop moves on. Item 2 fails InStr with y
                            ' cleared, and the not-found message follows the loop.
                            If z6 = z60 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox6.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 45 searches Form7.ComboBox7 with the same steps.
        If TextBox2.Text = "45" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' From code 40 on, each block names its count after the control number and its
            ' position by adding a trailing zero, as z7 and z70 do here.
            Dim z7 As Integer = 0
            For Each x In Form7.ComboBox7.Items
                z7 = z7 + 1
            Next
            Dim z70 As Integer = 0
            For Each x In Form7.ComboBox7.Items
                z70 = z70 + 1
                y = ""
                ' An item containing the keyword twice still gets a single prompt. InStr reports
                ' only the first position, and each item is tested once.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    ' The item name appears twice in the prompt, each time in square brackets:
                    ' once in the found-it question and once in the instruction for the Yes
                    ' button.
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z7 = z70 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' This is the only line in the block that writes to Form7. Every other path leaves
                ' ComboBox7 untouched.
                Form7.ComboBox7.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 46 searches Form7.ComboBox8 with the same steps.
        If TextBox2.Text = "46" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z8 As Integer = 0
            For Each x In Form7.ComboBox8.Items
                z8 = z8 + 1
            Next
            Dim z80 As Integer = 0
            ' The search pass starts again from the first item of ComboBox8 rather than continuing
            ' the counting pass, so matches are offered strictly in list order.
            For Each x In Form7.ComboBox8.Items
                z80 = z80 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            ' Once Yes ends the loop, any later matches in ComboBox8 are never
                            ' offered.
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 6 items with a match only at position 6. Here z80 = 6 = z8,
                            ' so No shows the not-found message and exits instead of reaching the
                            ' selection with y still "yes".
                            If z8 = z80 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                ' Moving on discards this match for the rest of the click. It is
                                ' not offered again, even if no later item matches.
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox8.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 47 searches Form7.ComboBox9 with the same steps.
        If TextBox2.Text = "47" Then
            ' Each click reruns the search from scratch. No position from an earlier click is
            ' kept, so declined matches are offered again the next time.
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z9 As Integer = 0
            For Each x In Form7.ComboBox9.Items
                z9 = z9 + 1
            Next
            Dim z90 As Integer = 0
            For Each x In Form7.ComboBox9.Items
                z90 = z90 + 1
                y = ""
                ' Each match costs one dialog. A one-character keyword can match many items of
                ' ComboBox9 and lead to a long series of prompts, which only Yes or Cancel can cut
                ' short.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z9 = z90 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                ' Control goes to the next item of ComboBox9, where y is cleared
                                ' again before that item is tested.
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox9.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                ' The click ends with ComboBox9 unchanged; only the message has been shown.
                Exit Sub
            End If

        End If
        ' Code 48 searches Form7.ComboBox10 with the same steps. z10 is the count and z100 the
        ' position.
        If TextBox2.Text = "48" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z10 is read only by the last-item test. Its value never limits how many items the
            ' search pass visits.
            Dim z10 As Integer = 0
            For Each x In Form7.ComboBox10.Items
                z10 = z10 + 1
            Next
            Dim z100 As Integer = 0
            For Each x In Form7.ComboBox10.Items
                z100 = z100 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' The two counters must stay paired. Comparing z100 with a count taken
                            ' from another control would let a No on ComboBox10's last match fall
                            ' through and select the item just declined.
                            If z10 = z100 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            ' Cancel returns at once, so the selection on ComboBox10 below is
                            ' never reached and no message follows.
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The selection happens once, after the loop. However many matches were declined,
                ' ComboBox10 changes at most once per click.
                Form7.ComboBox10.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 49 searches Form7.ComboBox11 with the same steps.
        If TextBox2.Text = "49" Then
            Dim x As String = ""
            Dim y As String = ""
            ' The keyword test runs before any list is read, so an empty keyword never starts the
            ' counting pass over ComboBox11.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z11 As Integer = 0
            For Each x In Form7.ComboBox11.Items
                z11 = z11 + 1
            Next
            Dim z110 As Integer = 0
            For Each x In Form7.ComboBox11.Items
                z110 = z110 + 1
                y = ""
                ' Example: keyword oil is found at position 7 in olive oil and at position 1 in
                ' oil. Both are matches, since only a result above 0 matters.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z11 = z110 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            ' Nothing has been written to Form7 before this point in the block, so
                            ' Cancel needs no undo step.
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox11.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 50 searches Form7.ComboBox12 with the same steps.
        If TextBox2.Text = "50" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Counting runs before any prompt, so z12 reflects ComboBox12 as it stands at the
            ' moment Button1 is clicked.
            Dim z12 As Integer = 0
            For Each x In Form7.ComboBox12.Items
                z12 = z12 + 1
            Next
            Dim z120 As Integer = 0
            For Each x In Form7.ComboBox12.Items
                z120 = z120 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: four items, with matches at 1 and 4. No at 1 goes on (1 ≠
                            ' 4). No at 4 meets z12 = z120 = 4 and ends with not found; Yes at 4
                            ' would select item 4 instead.
                            If z12 = z120 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            ' An accepted item is selected even when it is already the current selection; in that
            ' case ComboBox12 shows no change.
            If y = "yes" Then
                Form7.ComboBox12.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 51 searches Form7.ComboBox13 with the same steps.
        If TextBox2.Text = "51" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z13 As Integer = 0
            For Each x In Form7.ComboBox13.Items
                z13 = z13 + 1
            Next
            Dim z130 As Integer = 0
            For Each x In Form7.ComboBox13.Items
                z130 = z130 + 1
                y = ""
                ' The keyword is read from TextBox1 on every item, but it cannot change
                ' mid-search, because each prompt blocks input to the application's forms.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Items after the last match still count toward z13. With 5 items and
                            ' one match at 3, No gives z130 = 3 ≠ 5, so the loop goes on and the
                            ' message appears only after the loop ends.
                            If z13 = z130 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Control reaches this line only through Exit For after Yes. Every other way that
                ' leaves y at "yes" ends the method first.
                Form7.ComboBox13.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 52 searches Form7.ComboBox14 with the same steps.
        If TextBox2.Text = "52" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' If ComboBox14 is empty, both loops do nothing, z14 and z140 stay 0, and the block
            ' goes straight to the not-found message.
            Dim z14 As Integer = 0
            For Each x In Form7.ComboBox14.Items
                z14 = z14 + 1
            Next
            Dim z140 As Integer = 0
            For Each x In Form7.ComboBox14.Items
                z140 = z140 + 1
                y = ""
                ' A keyword equal to a whole item name matches at position 1, so exact names are
                ' found the same way as parts of names.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z14 = z140 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Only ComboBox14 is changed; the other combo boxes on Form7 keep their
                ' selections.
                Form7.ComboBox14.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 53 searches Form7.ComboBox15. This is the last code where code minus 38 gives the
        ' control number.
        If TextBox2.Text = "53" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' The two full passes over ComboBox15 mean that a list of n items costs n steps to
            ' count and up to n more to search.
            Dim z15 As Integer = 0
            For Each x In Form7.ComboBox15.Items
                z15 = z15 + 1
            Next
            Dim z150 As Integer = 0
            For Each x In Form7.ComboBox15.Items
                z150 = z150 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    ' No default-button flag is given, so Yes is the default button, and pressing
                    ' Enter on a prompt accepts the item shown.
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z15 = z150 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            ' Cancel here stops before any item of ComboBox15 is selected.
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' If the default Form7 has been closed, referring to it creates a new instance
                ' that has not been shown. This selection would then land on a form the user does
                ' not see.
                Form7.ComboBox15.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 54 searches Form7.ComboBox15_1, not ComboBox16. The codes from here to 58 go to the
        ' ComboBox15_n controls, so code minus 38 no longer names the control.
        If TextBox2.Text = "54" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z151 and z1510 take their digits from the control name ComboBox15_1, not from the
            ' code 54.
            Dim z151 As Integer = 0
            For Each x In Form7.ComboBox15_1.Items
                z151 = z151 + 1
            Next
            Dim z1510 As Integer = 0
            For Each x In Form7.ComboBox15_1.Items
                z1510 = z1510 + 1
                y = ""
                ' Example: keyword sugar matches both brown sugar and sugar syrup, giving two
                ' prompts in list order. Yes on the second selects sugar syrup in ComboBox15_1.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z151 = z1510 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Both loops and this line must name the same control. The count, the search and
                ' the selection all refer to ComboBox15_1.
                Form7.ComboBox15_1.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 55 searches Form7.ComboBox15_2 with the same steps.
        If TextBox2.Text = "55" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z152 counts ComboBox15_2's items. For example, 8 items give z152 = 8, so the
            ' last-item test fires only at z1520 = 8.
            Dim z152 As Integer = 0
            For Each x In Form7.ComboBox15_2.Items
                z152 = z152 + 1
            Next
            Dim z1520 As Integer = 0
            For Each x In Form7.ComboBox15_2.Items
                z1520 = z1520 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    ' The prompt shows the item text exactly as it is stored, including any
                    ' leading or trailing spaces it contains.
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z152 = z1520 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' With Yes on the first match, later matches in ComboBox15_2 are never shown, so
                ' the first accepted match wins.
                Form7.ComboBox15_2.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 56 searches Form7.ComboBox15_3 with the same steps.
        If TextBox2.Text = "56" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' No prompt or other wait sits between the counting pass and the search pass, so both
            ' see the same ComboBox15_3 items.
            Dim z153 As Integer = 0
            For Each x In Form7.ComboBox15_3.Items
                z153 = z153 + 1
            Next
            Dim z1530 As Integer = 0
            For Each x In Form7.ComboBox15_3.Items
                z1530 = z1530 + 1
                y = ""
                ' Example: under Binary comparison, keyword milk misses Milk powder because the
                ' capital M differs.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 3 items, all matching. No at 1 and No at 2 move on. No at 3
                            ' reaches z1530 = z153 = 3 and shows not found, after three prompts in
                            ' all.
                            If z153 = z1530 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Selecting an item here does not close Form10; the form stays open for another
                ' search.
                Form7.ComboBox15_3.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 57 searches Form7.ComboBox15_4 with the same steps.
        If TextBox2.Text = "57" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z154 is 0 for an empty ComboBox15_4. The last-item test never runs there, because no
            ' item is ever tested.
            Dim z154 As Integer = 0
            For Each x In Form7.ComboBox15_4.Items
                z154 = z154 + 1
            Next
            Dim z1540 As Integer = 0
            For Each x In Form7.ComboBox15_4.Items
                z1540 = z1540 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 7 items, with a match at 7 only. No gives z1540 = 7 = z154,
                            ' so the not-found message shows at once, before the loop reaches its
                            ' own end.
                            If z154 = z1540 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The string accepted from ComboBox15_4's items is written back to the same
                ' control, so the value chosen always comes from that control's own list.
                Form7.ComboBox15_4.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 58 searches Form7.ComboBox15_5, the last of the ComboBox15_n controls.
        If TextBox2.Text = "58" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Each block counts only its own control; z155 never depends on how many items the
            ' other combo boxes hold.
            Dim z155 As Integer = 0
            For Each x In Form7.ComboBox15_5.Items
                z155 = z155 + 1
            Next
            Dim z1550 As Integer = 0
            For Each x In Form7.ComboBox15_5.Items
                z1550 = z1550 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 4 items, with matches at 2 and 3. No at 2 and No at 3 leave
                            ' z1550 = 3 ≠ 4, so the loop goes on. Item 4 clears y, and the
                            ' not-found message comes after the loop.
                            If z155 = z1550 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' This selection is the block's only result. No value is returned to the caller or
                ' stored on Form10.
                Form7.ComboBox15_5.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 59 searches Form7.ComboBox16. From here on the control number is code minus 43,
        ' e.g. 59 - 43 = 16.
        If TextBox2.Text = "59" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' ComboBox16 is counted again on every click, so items added to it since the last
            ' search are included.
            Dim z16 As Integer = 0
            For Each x In Form7.ComboBox16.Items
                z16 = z16 + 1
            Next
            Dim z160 As Integer = 0
            For Each x In Form7.ComboBox16.Items
                z160 = z160 + 1
                y = ""
                ' Example: keyword rice is found at position 7 in brown rice, so that item is
                ' offered.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z16 = z160 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The selection changes only Form7's combo box. TextBox1 keeps the keyword, so
                ' clicking again repeats the same search from the first item.
                Form7.ComboBox16.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 60 searches Form7.ComboBox17 with the same steps.
        If TextBox2.Text = "60" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z17 equals ComboBox17's item count. For example, 12 items give 12, so positions 1 to
            ' 11 are never treated as the last.
            Dim z17 As Integer = 0
            For Each x In Form7.ComboBox17.Items
                z17 = z17 + 1
            Next
            Dim z170 As Integer = 0
            For Each x In Form7.ComboBox17.Items
                z170 = z170 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: items A1, B, A2 with keyword A, and Yes never given. No at
                            ' 1 goes on (1 ≠ 3), B clears y, and No at 3 hits z170 = z17 = 3 and
                            ' exits.
                            If z17 = z170 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox17.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 61 searches Form7.ComboBox18 with the same steps.
        If TextBox2.Text = "61" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' This count is taken before the search and is not updated during it. The last-item
            ' test relies on ComboBox18 keeping the same items throughout the click.
            Dim z18 As Integer = 0
            For Each x In Form7.ComboBox18.Items
                z18 = z18 + 1
            Next
            Dim z180 As Integer = 0
            For Each x In Form7.ComboBox18.Items
                z180 = z180 + 1
                y = ""
                ' Matching is by substring only, with no whole-word rule. Keyword tea therefore
                ' matches steamed as well as green tea.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z18 = z180 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' ComboBox18 now shows the accepted item. Its previous selection is replaced with
                ' no confirmation beyond the Yes already given.
                Form7.ComboBox18.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 62 searches Form7.ComboBox19 with the same steps.
        If TextBox2.Text = "62" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Two items give z19 = 2, so a No on the first item always continues and a No on the
            ' second always ends the click.
            Dim z19 As Integer = 0
            For Each x In Form7.ComboBox19.Items
                z19 = z19 + 1
            Next
            Dim z190 As Integer = 0
            For Each x In Form7.ComboBox19.Items
                z190 = z190 + 1
                y = ""
                ' The optional start argument of InStr is omitted, so the search begins at the
                ' first character and a keyword at the very start of an item is found at position
                ' 1.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z19 = z190 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The accepted entry becomes ComboBox19's selection, and the click ends here with
                ' no further message.
                Form7.ComboBox19.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 63 searches Form7.ComboBox20. Here z20 is the item count, a new local scoped to
        ' this If block; it is separate from the z20 position counter in the code 40 block.
        If TextBox2.Text = "63" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z20 As Integer = 0
            For Each x In Form7.ComboBox20.Items
                z20 = z20 + 1
            Next
            Dim z200 As Integer = 0
            For Each x In Form7.ComboBox20.Items
                z200 = z200 + 1
                y = ""
                ' Example: keyword bean matches soybean at 4 and bean paste at 1 in ComboBox20.
                ' Each is offered once, in list order.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' z20 holds the count here, so the test reads the same way as in the
                            ' other blocks: count compared with position z200.
                            If z20 = z200 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The existing selection of ComboBox20 is replaced by the first entry equal to the
                ' accepted string.
                Form7.ComboBox20.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 64 searches Form7.ComboBox21 with the same steps.
        If TextBox2.Text = "64" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Counting uses the same For Each over Items as the search, so both passes visit
            ' ComboBox21's entries in the same order and z210 lines up with z21.
            Dim z21 As Integer = 0
            For Each x In Form7.ComboBox21.Items
                z21 = z21 + 1
            Next
            Dim z210 As Integer = 0
            For Each x In Form7.ComboBox21.Items
                z210 = z210 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 10 items, with matches at 3 and 10. No at 3 goes on (3 ≠
                            ' 10). No at 10 exits with not found, while Yes at 10 would select
                            ' item 10.
                            If z21 = z210 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' Only the accepted item reaches ComboBox21; declined matches leave no trace on
                ' Form7.
                Form7.ComboBox21.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 65 searches Form7.ComboBox22 with the same steps.
        If TextBox2.Text = "65" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim z22 As Integer = 0
            For Each x In Form7.ComboBox22.Items
                z22 = z22 + 1
            Next
            Dim z220 As Integer = 0
            For Each x In Form7.ComboBox22.Items
                z220 = z220 + 1
                y = ""
                ' InStr has no wildcards, so characters such as * or ? in the keyword match only
                ' themselves.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 3 items, with a match only at 2. No there gives 2 ≠ 3 and
                            ' the loop continues. Item 3 fails InStr, and the not-found message
                            ' follows the loop.
                            If z22 = z220 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' ComboBox22 takes the accepted string as its selected item, and the method ends
                ' without showing anything further.
                Form7.ComboBox22.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 66 searches Form7.ComboBox23 with the same steps.
        If TextBox2.Text = "66" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z23 sets how far the search can go before a declined match counts as the last one;
            ' for 9 items that point is z230 = 9.
            Dim z23 As Integer = 0
            For Each x In Form7.ComboBox23.Items
                z23 = z23 + 1
            Next
            Dim z230 As Integer = 0
            For Each x In Form7.ComboBox23.Items
                z230 = z230 + 1
                y = ""
                ' The keyword can be a single character. InStr then matches any item that contains
                ' that character anywhere.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            If z23 = z230 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' After this line the click is done. Form7.ComboBox23 keeps the accepted item
                ' until the user or other code changes it.
                Form7.ComboBox23.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 67 searches Form7.ComboBox24 with the same steps.
        If TextBox2.Text = "67" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Only the number of items matters to z24; their text is not examined in this pass.
            Dim z24 As Integer = 0
            For Each x In Form7.ComboBox24.Items
                z24 = z24 + 1
            Next
            Dim z240 As Integer = 0
            For Each x In Form7.ComboBox24.Items
                z240 = z240 + 1
                y = ""
                ' Example: keyword paste matches tomato paste at 8 and paste at 1 in ComboBox24.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' A No while z240 is below z24 only skips that item. A No when z240
                            ' reaches z24 is final.
                            If z24 = z240 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                Form7.ComboBox24.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 68 searches Form7.ComboBox25 with the same steps.
        If TextBox2.Text = "68" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' Even a list with one item is counted first, so z25 = 1 and the only item is also the
            ' last one.
            Dim z25 As Integer = 0
            For Each x In Form7.ComboBox25.Items
                z25 = z25 + 1
            Next
            Dim z250 As Integer = 0
            For Each x In Form7.ComboBox25.Items
                z250 = z250 + 1
                y = ""
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 2 items, both matching. No at 1 moves on (1 ≠ 2), and Yes
                            ' at 2 ends the loop and selects item 2 in ComboBox25.
                            If z25 = z250 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' This selection is the only effect visible on Form7. The count and position
                ' counters are discarded when the block ends.
                Form7.ComboBox25.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 69 searches Form7.ComboBox26 with the same steps.
        If TextBox2.Text = "69" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z26 counts the same Items collection that the search pass walks, so the count and
            ' the positions refer to the same list.
            Dim z26 As Integer = 0
            For Each x In Form7.ComboBox26.Items
                z26 = z26 + 1
            Next
            Dim z260 As Integer = 0
            For Each x In Form7.ComboBox26.Items
                z260 = z260 + 1
                y = ""
                ' Each item's string form is matched, so a number stored as an item is searched by
                ' its digits. For example, keyword 12 matches 120.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' Example: 5 items, with one match at 5. No gives z260 = z26 = 5, so
                            ' the result is not found and ComboBox26 keeps its selection.
                            If z26 = z260 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' The accepted item is set on ComboBox26 only after the loop, never while a prompt
                ' is still open.
                Form7.ComboBox26.SelectedItem = x
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
        ' Code 70 searches Form7.ComboBox27, the highest code handled. A code outside 39 to 70
        ' reaches End Sub without any message.
        If TextBox2.Text = "70" Then
            Dim x As String = ""
            Dim y As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' z27 counts ComboBox27, the control for the highest code this method handles.
            Dim z27 As Integer = 0
            For Each x In Form7.ComboBox27.Items
                z27 = z27 + 1
            Next
            Dim z270 As Integer = 0
            For Each x In Form7.ComboBox27.Items
                z270 = z270 + 1
                y = ""
                ' Example: keyword soy matches soy sauce at 1 and soybean at 1, and both are
                ' offered in list order.
                If InStr(x, TextBox1.Text) > 0 Then
                    y = "yes"
                    Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                        Case MsgBoxResult.Yes
                            Exit For
                        Case MsgBoxResult.No
                            ' As in every block, this test is what keeps a No on the last match of
                            ' ComboBox27 from selecting that item.
                            If z27 = z270 Then
                                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                                Exit Sub
                            Else
                                Continue For
                            End If

                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
            Next
            If y = "yes" Then
                ' This is the last selection statement in the method; after it, End Sub is reached
                ' with no further code tests.
                Form7.ComboBox27.SelectedItem = x
            Else
                ' With no match accepted, the click ends on this message and ComboBox27 keeps its
                ' current selection.
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        End If
    End Sub
End Class
