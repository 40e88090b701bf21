''' <summary>
''' When shown, the form copies Form1.ListBox2's items into its own list. Button1 then walks that
''' copy for the text in TextBox1. Each hit is selected in Form1.ListBox2, and the user is asked
''' whether to go on.
''' </summary>
Public Class Form8

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim str_word1 As String = ""
            Dim str_word2 As String = ""
            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If
            ' The total lets the loop tell when a hit is the last item. A Yes on that hit reports
            ' not found and stops.
            Dim listbox_count As Integer = 0
            For Each s1 As String In ListBox1.Items
                listbox_count += 1
            Next

            Dim listbox_count_result As Integer = 0
            For Each s2 As String In ListBox1.Items
                str_word1 = s2
                listbox_count_result += 1
                ' The flag is reset for every item. After a Yes, the final message still appears
                ' unless a later item matches.
                str_word2 = ""
                ' InStr returns a 1-based position, so any value above 0 means TextBox1's text
                ' occurs somewhere in the item.
                If InStr(str_word1, TextBox1.Text) > 0 Then
                    str_word2 = "yes"
                    ' Indices line up only because ListBox1 is copied from Form1.ListBox2.
                    Form1.ListBox2.SetSelected(listbox_count_result - 1, False)
                    Form1.ListBox2.SelectedIndex = listbox_count_result - 1

                    If MsgBox("[" & str_word1 & "]が見つかりました。次を検索しますか？", vbYesNo, "検索結果") = vbYes Then
                        If listbox_count = listbox_count_result Then
                            MsgBox("見つかりませんでした。", vbInformation, "お知らせ")
                            Exit Sub
                        End If
                    Else
                        Exit For
                    End If
                End If
            Next

            If str_word2 = "" Then
                MsgBox("見つかりませんでした。", vbInformation, "お知らせ")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Form8_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            For Each s As String In Form1.ListBox2.Items
                ListBox1.Items.Add(s)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
