Public Class Form6
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Try
            Dim s As String
            Dim sw As String
            Dim i As Integer
            Dim c As Integer
            s = ""
            sw = ""

            If TextBox1.Text = "" Then
                MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

            i = 0
            ' Counts the items so i holds the total, which is compared with c below to tell when a
            ' match was the last item.
            For Each s In ListBox1.Items

                i = i + 1

            Next
            c = 0

            For Each s In ListBox1.Items
                c = c + 1
                ' Cleared for each item, so after a full pass sw reflects only the last item
                ' checked, while Exit For leaves it "yes".
                sw = ""
                ' InStr returns a 1-based position or 0, so any occurrence of the search text
                ' counts as a match.
                If InStr(s, TextBox1.Text) > 0 Then
                    sw = "yes"

                    Form1.ListBox1.SetSelected(c - 1, False)  ' リストボックスのカーソルをリセット
                    ' c is 1-based, so c - 1 is the matching index in Form1's list.
                    Form1.ListBox1.SelectedIndex = c - 1
                    If MsgBox("[" & s & "]" & "が見つかりました。次を検索しますか？", MsgBoxStyle.YesNo, "検索結果") = MsgBoxResult.Yes Then

                        ' With 3 items and a match on item 3, c = i = 3, so choosing Yes reports
                        ' no further match and ends.
                        If i = c Then
                            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
                            Exit Sub
                        End If
                    Else

                        Exit For
                    End If

                End If

            Next
            If sw = "" Then

                MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")

            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub Form6_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim s As String
            s = ""
            ' Copies Form1's items in order so that an index here names the same item in
            ' Form1.ListBox1.
            For Each s In Form1.ListBox1.Items

                ListBox1.Items.Add(s)

            Next


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub
End Class
