''' <summary>
''' Search dialog for one ingredient combo box on Form3, as Form10 is for Form7. The hidden TextBox2
''' holds the code that Form3's button wrote: 38 to 52 pick ComboBox1 to ComboBox15, 53 to 57
''' ComboBox15_1 to ComboBox15_5, and 58 to 69 ComboBox16 to ComboBox27. Any other code does nothing.
''' </summary>
Public Class Form9
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Code As Integer = Val(TextBox2.Text)
        Dim ComboName As String
        If Code >= 38 And Code <= 52 Then
            ComboName = "ComboBox" & (Code - 37)
        ElseIf Code >= 53 And Code <= 57 Then
            ComboName = "ComboBox15_" & (Code - 52)
        ElseIf Code >= 58 And Code <= 69 Then
            ComboName = "ComboBox" & (Code - 42)
        Else
            Exit Sub
        End If
        Dim Combo As ComboBox = Form3.Controls.Find(ComboName, True)(0)

        Dim x As String = ""
        Dim y As String = ""
        If TextBox1.Text = "" Then
            MsgBox("検索用の文字列を入力して下さい。", MsgBoxStyle.Information, "お知らせ")
            Exit Sub
        End If
        Dim z1 As Integer = Combo.Items.Count
        Dim z As Integer = 0
        For Each x In Combo.Items
            z = z + 1
            y = ""
            If InStr(x, TextBox1.Text) > 0 Then
                y = "yes"
                Select Case MsgBox("[" & x & "]が見つかりました。この原材料を入力しますか？" & vbCrLf & vbCrLf & "[" & x & "]を入力する場合は[はい]をクリックしてください。" & vbCrLf & "次の原材料を検索する場合は[いいえ]をクリックしてください。" & vbCrLf & "検索を中止する場合は[キャンセルをクリックしてください。", MsgBoxStyle.YesNoCancel, "検索結果")
                    Case MsgBoxResult.Yes
                        Exit For
                    Case MsgBoxResult.No
                        If z1 = z Then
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
            Combo.SelectedItem = x
        Else
            MsgBox("見つかりませんでした。", MsgBoxStyle.Information, "お知らせ")
        End If
    End Sub
End Class
