''' <summary>
''' The tax setting asked for at the first start. Either button creates Dir, writes ConfigFile with
''' the choice as Config1, and lets Form1's start go on. No import of older data is done.
''' </summary>
Public Class Form19
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click
        Dim Zei As String = ""
        If RadioButton1.Checked Then
            Zei = "税抜き"
        ElseIf RadioButton2.Checked Then
            Zei = "税込み"
        End If
        If Zei = "" Then
            MsgBox("「税抜き」「税込み」のいずれかを選択してください。", MsgBoxStyle.Information, "お知らせ")
            Exit Sub
        End If
        Try
            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If
            FileOpen(2, ConfigFile, OpenMode.Output)
            Print(2, Zei & ",,,,,,,,,,")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(2)
        End Try
        ConfigData_Read()
        Me.Close()
        Form1.Kidou_Load()
    End Sub
End Class
