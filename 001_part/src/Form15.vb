''' <summary>
''' Searches one of fifteen drop-down lists on Form12 for an entry that contains the text typed in
''' TextBox1, and selects that entry once the user confirms it. TextBox2 holds a code from 38 to 52
''' that picks the list: 38 maps to Form12.ComboBox1, 39 to ComboBox2, and so on up to 52 for
''' ComboBox15. For the chosen list, Button1_Click counts the items first, then walks them in order
''' and stops at each substring match to ask Yes, No or Cancel. Yes selects the item, No moves on to
''' the next match, and Cancel ends the search. The form reads and writes Form12's combo boxes
''' through Form12's default instance, and an empty list just produces the not-found message.
''' </summary>
Public Class Form15

    ''' <summary>
    ''' Compares TextBox2.Text as an exact string, so a code such as " 38" or "038" matches no block
    ''' and the click does nothing. Each If block below runs the same search against a different
    ''' Form12 combo box, and at most one block runs per click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Code 38 targets Form12.ComboBox1. The dialogs shown here ask the user to enter a search
        ' string, report "[item] was found, enter this raw material?", and report "not found".
        If TextBox2.Text = "38" Then
            ' i is the loop variable of both For Each loops below. After Exit For it still holds
            ' the item the user accepted, and that is the value the code after the loop selects.
            Dim i As String = ""
            ' j is the match flag. It is set to "yes" on a hit and cleared at the top of every
            ' iteration, so after the loop it is "yes" only when the loop was left by Exit For on
            ' a Yes answer.
            Dim j As String = ""
            ' An empty search string is refused before any list is read. Whitespace is not
            ' trimmed, so a single space is searched for literally.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' v1 is set by a full counting pass so the search loop can tell when it is on the last
            ' item. For an empty list v1 stays 0 and the search loop never runs.
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox1.Items
                v1 = v1 + 1
            Next i

            ' v2 is the 1-based position of the current item, and v1 = v2 marks the last one.
            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox1.Items
                v2 = v2 + 1
                j = ""
                ' InStr returns the 1-based position of TextBox1.Text inside the item, or 0 if it
                ' is absent, so any substring hit counts, not only an exact or prefix match.
                ' Letter case is handled according to the project's Option Compare setting.
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    ' Yes selects this item, No goes on to look for the next match, and Cancel
                    ' stops the search.
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    ' Yes leaves the loop with i still set to this item and j = "yes", so the code
                    ' after the loop selects it.
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        ' No on the last item leaves nothing to offer, so the not-found message is
                        ' shown and the Exit Sub below ends the click. On any earlier item the
                        ' loop continues. Example: items {flour, rice flour, sugar} with search
                        ' "flour" give v1 = 3; No on flour (v2 = 1) continues, and Yes on rice
                        ' flour (v2 = 2) selects it.
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    ' Reached by Cancel, or by No on the last item after the message. Either way
                    ' nothing is selected on Form12.
                    Exit Sub
                Else
                    ' Items that don't match are skipped without a dialog. If the last item
                    ' doesn't match, j is "" when the loop ends.
                    Continue For
                End If
            Next i

            ' When the loop runs to its natural end, j can't be "yes", because a match on the last
            ' item always exits the sub inside the loop. This branch therefore runs only after a
            ' Yes.
            If j = "yes" Then
                ' There is no Exit Sub after the selection, so control falls through to the
                ' remaining blocks. Those compare TextBox2 against other codes.
                Form12.ComboBox1.SelectedItem = i
            Else
                ' Reached when no item contains the search string, including when the list is
                ' empty (v1 = 0).
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 39 targets Form12.ComboBox2 and follows the same steps as the block for code 38.
        If TextBox2.Text = "39" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' With 4 items this pass leaves v1 = 4, so the last item is the one reached when v2 =
            ' 4.
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox2.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox2.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox2.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 40 targets Form12.ComboBox3.
        If TextBox2.Text = "40" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox3.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox3.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        ' Example: items {salt, sea salt} with search "salt". No on salt (v2 = 1,
                        ' v1 = 2) continues, then No on sea salt (v2 = 2 = v1) shows not found and
                        ' ends the click.
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox3.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 41 targets Form12.ComboBox4.
        If TextBox2.Text = "41" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox4.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox4.Items
                v2 = v2 + 1
                j = ""
                ' Example: search "oil" in {soy oil, butter}. For soy oil InStr gives 5, which is
                ' above 0, so the dialog appears. For butter it gives 0 and the item is skipped.
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox4.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 42 targets Form12.ComboBox5.
        If TextBox2.Text = "42" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox5.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox5.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    ' Cancel matches neither the Yes nor the No test and drops straight to this
                    ' Exit Sub without any message.
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox5.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 43 targets Form12.ComboBox6.
        If TextBox2.Text = "43" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox6.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox6.Items
                v2 = v2 + 1
                ' Clearing j on every item keeps a match answered with No from counting as found
                ' once the loop moves past it.
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox6.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 44 targets Form12.ComboBox7.
        If TextBox2.Text = "44" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            ' Each item is converted to String as it is assigned to i, in both the counting pass
            ' and the search pass.
            For Each i In Form12.ComboBox7.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox7.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox7.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 45 targets Form12.ComboBox8.
        If TextBox2.Text = "45" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox8.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox8.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    ' Exit For leaves only the loop, so the selection below still runs. The Exit
                    ' Sub further down leaves the whole handler.
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox8.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 46 targets Form12.ComboBox9.
        If TextBox2.Text = "46" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox9.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox9.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            ' Reaching this branch with j = "yes" means i holds the accepted item, which was read
            ' from ComboBox9 itself.
            If j = "yes" Then
                Form12.ComboBox9.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 47 targets Form12.ComboBox10.
        If TextBox2.Text = "47" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox10.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox10.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    ' Ends the click without changing ComboBox10's current selection.
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox10.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 48 targets Form12.ComboBox11.
        If TextBox2.Text = "48" Then
            Dim i As String = ""
            Dim j As String = ""
            ' Because of this guard, the InStr test below never runs with an empty search string.
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox11.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox11.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox11.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 49 targets Form12.ComboBox12.
        If TextBox2.Text = "49" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox12.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox12.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox12.SelectedItem = i
            Else
                ' An empty ComboBox12 also ends here, because the search loop never set j.
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 50 targets Form12.ComboBox13.
        If TextBox2.Text = "50" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox13.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox13.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            ' Only a Yes answer reaches the selection. Answering No to every match ends inside the
            ' loop instead.
            If j = "yes" Then
                Form12.ComboBox13.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If
        ' Code 51 targets Form12.ComboBox14.
        If TextBox2.Text = "51" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox14.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox14.Items
                v2 = v2 + 1
                j = ""
                ' Example: search "rice" in {rice, rice flour, wheat}. Both rice items prompt in
                ' turn, and wheat is skipped. No on both matches ends the loop on wheat with j =
                ' "", so the not-found message appears after the loop.
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox14.SelectedItem = i
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
        End If

        ' Code 52 targets Form12.ComboBox15 and is the last code checked.
        If TextBox2.Text = "52" Then
            Dim i As String = ""
            Dim j As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            Dim v1 As Integer = 0
            For Each i In Form12.ComboBox15.Items
                v1 = v1 + 1
            Next i

            Dim v2 As Integer = 0
            For Each i In Form12.ComboBox15.Items
                v2 = v2 + 1
                j = ""
                If InStr(i, TextBox1.Text) > 0 Then
                    j = "yes"
                    Dim r As MsgBoxResult = MsgBox("[" & i & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf _
                                                 & "[" & i & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf _
                                                 & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf _
                                                 & "検索を中止する場合は[キャンセルをクリックしてください。", vbYesNoCancel, "検索結果")
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    ElseIf r = MsgBoxResult.No Then
                        If v1 = v2 Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                        Else
                            Continue For
                        End If
                    End If
                    Exit Sub
                Else
                    Continue For
                End If
            Next i

            If j = "yes" Then
                Form12.ComboBox15.SelectedItem = i
                ' This block exits right after selecting. As the final block, it would also reach
                ' the end of the handler without the Exit Sub.
                Exit Sub
            Else
                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                ' Reached when no item of ComboBox15 contains the search string.
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' The handler body is empty, so cursor changes on Button1 trigger no action.
    ''' </summary>
    Private Sub Button1_CursorChanged(sender As Object, e As EventArgs) Handles Button1.CursorChanged

    End Sub
End Class
