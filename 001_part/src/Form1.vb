''' <summary>
''' The main window: the product, ingredient and packaging lists, the working lists that Module1
''' fills, and the menu that opens the other windows.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The first start asks for the tax setting; Form19 then runs Kidou_Load itself.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The settings file decides the path: when it is missing, the tax-setting step runs and
        ' Kidou_Load is not called here, so the lists are loaded only once.
        If My.Computer.FileSystem.FileExists(ConfigFile) = False Then
            Zei_Settei_And_Olddata_In_Or_Not()
        Else
            Kidou_Load()
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence shared with the first-run path. If Fooddb_Download throws, its message is
    ''' shown and startup goes on, so ShikiGamen and Houzaitou_Load still run.
    ''' </summary>
    Public Sub Kidou_Load()
        Try
            Fooddb_Download()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ShikiGamen()
        Houzaitou_Load()
    End Sub

    ''' <summary>
    ''' Works out the selected product with ItemKeisan and shows the result, written to File4.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Any error in the lookup, the calculation or the page build ends in a message box, and
        ' the browser keeps its previous page.
        Try
            Dim DataRow As String = ""
            ' With no selection or no File2, DataRow stays empty and the browser is cleared below.
            If ListBox1.SelectedItem IsNot Nothing AndAlso My.Computer.FileSystem.FileExists(File2) Then
                ' The list item's ID is the text before its first comma and is matched against the
                ' first comma field of each File2 line.
                Dim Id As String = Split(ListBox1.SelectedItem, ",")(0)
                Try
                    FileOpen(7, File2, OpenMode.Input)
                    ' The whole file is read without stopping at a match, so if an ID appears on
                    ' several lines, the last one wins.
                    Do Until EOF(7)
                        StrBuff = LineInput(7)
                        If Split(StrBuff, ",")(0) = Id Then
                            DataRow = StrBuff
                        End If
                    Loop
                Finally
                    ' File number 7 is closed in Finally, so a failed read does not leave it open
                    ' for the next selection.
                    FileClose(7)
                End Try
            End If
            If DataRow = "" Then
                WebBrowser1.Navigate("")
                Exit Sub
            End If

            ' The StShow values, HaigoShow and Haigo2Show read below are shared values, used as
            ' they stand after ItemKeisan(DataRow) returns.
            ItemKeisan(DataRow)
            ' Flat table of four cells per row: a label, then the per-1000 g dough,
            ' per-divided-weight and per-piece columns of the header. The length must stay a
            ' multiple of four. The cost-ratio row leaves two cells blank and puts both ratios in
            ' the last one.
            Dim Rows As String() = {"原価", StShowGenka1, StShowGenka2, StShowGenka22,
                "原価", StShowDai2Genka1, StShowDai2Genka2, StShowDai2Genka22,
                "原価率", "", "", StShowGenkaRitsu & "<br>" & StShowDai2GenkaRitsu,
                "エネルギー", StShowCalory1, StShowCalory2, StShowCalory22,
                "脂質", StShowFat1, StShowFat2, StShowFat22,
                "食物繊維総量", StShowSeni1, StShowSeni2, StShowSeni22,
                "食塩相当量", StShowShio1, StShowShio2, StShowShio22,
                "たんぱく質", StShowTanpaku1, StShowTanpaku2, StShowTanpaku22,
                "炭水化物", StShowTansui1, StShowTansui2, StShowTansui22,
                "予備項目1", StShowYobi11, StShowYobi12, StShowYobi122,
                "予備項目2", StShowYobi21, StShowYobi22, StShowYobi222,
                "予備項目3", StShowYobi31, StShowYobi32, StShowYobi322}
            ' The heading is the second comma field of the File2 row. The charset declared here
            ' matches the UTF-8 encoding used when the page is saved.
            Dim Page As String = "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & css & "</head><body>" &
                "<h2>" & Split(DataRow, ",")(1) & "</h2>" &
                "<h3>生地</h3><table border=1 width=100%>" & HaigoShow & "</table>" &
                "<h3>フィリング</h3><table border=1 width=100%>" & Haigo2Show & "</table>" &
                "<h3>原価・栄養成分</h3><table border=1><TR><TD></TD><TD>生地1000g当たり</TD><TD>分割重量当たり</TD><TD>1個当たり</TD></TR>"
            ' With 44 entries, i takes the values 0, 4, …, 40, which gives 11 table rows. A length
            ' that is not a multiple of four would make Rows(i + 3) go out of range on the last
            ' pass.
            For i As Integer = 0 To Rows.Length - 1 Step 4
                Page &= "<TR><TD>" & Rows(i) & "</TD><TD>" & Rows(i + 1) & "</TD><TD>" & Rows(i + 2) & "</TD><TD>" & Rows(i + 3) & "</TD></TR>"
            Next
            Page &= "</table></body></html>"
            ' File4 is overwritten on every selection and then opened in the browser.
            System.IO.File.WriteAllText(File4, Page, System.Text.Encoding.UTF8)
            WebBrowser1.Navigate(File4)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Form3.Show()
        Form3.Activate()
    End Sub

    ''' <summary>
    ''' A Form7 left open from an earlier product is disposed first, so the new one starts empty
    ''' and its Load fills it from the product whose ID is in TextBox21.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("製品を選択してください。", MsgBoxStyle.Information, "お知らせ")
            Exit Sub
        End If
        Form7.Dispose()
        Form7.TextBox21.Text = Split(ListBox1.SelectedItem, ",")(0)
        Form7.Show()
        Form7.Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Form6.Show()
        Form6.Activate()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        Item_Load_Include_Deled_Check()
        Item_Load()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Form8.Show()
        Form8.Activate()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        If ListBox2.SelectedItem Is Nothing Then
            MsgBox("原材料・自家製原材料を選択してください。", MsgBoxStyle.Information, "お知らせ")
            Exit Sub
        End If
        Dim Id As String = Split(ListBox2.SelectedItem, ",")(0)
        ' Contains matches the marker anywhere in the ID, not only at its start. Matching IDs go
        ' to JikaGenSakujo and all others go to GenSakujo.
        If Id.Contains(JikaGenNameIni) Then
            JikaGenSakujo(Id)
        Else
            GenSakujo(Id)
        End If
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        Genzairyo_Load_Include_Deled_Check()
        Genzairyo_Load()
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        Form12.Show()
        Form12.Activate()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Form13.Show()
        Form13.Activate()
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        Form26.Show()
        Form26.Activate()
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        If ListBox15.SelectedItem Is Nothing Then
            MsgBox("包材等を選択してください。", MsgBoxStyle.Information, "お知らせ")
            Exit Sub
        End If
        ' Same pattern as the Form7 menu: disposing first makes Form27 start empty, and then it is
        ' given the package item ID taken from ListBox15.
        Form27.Dispose()
        Form27.TextBox11.Text = Split(ListBox15.SelectedItem, ",")(0)
        Form27.Show()
        Form27.Activate()
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        Form20.Show()
        Fooddb_Read()
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        Form21.Show()
        Fooddb_Read2()
    End Sub

End Class
