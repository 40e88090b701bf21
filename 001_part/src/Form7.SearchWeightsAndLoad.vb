' Loads one product record from the CSV file in File2 into this form and keeps the dough weight of
' each filling row in step with the shared split weight in TextBox20. Load runs first:
' SeihinForm_Load fills the lists, then SeihinData_Show copies the record's fields into controls,
' many of them reached by name through Controls. Shown then sets ComboBox28, and that choice
' decides whether the TextChanged handlers copy TextBox20 into the rows. Buttons 39 to 70 each
' open Form10 with their own number, and a click on the form's surface folds away all 32 tree
' views.
Imports System.Data.OleDb
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buttons 39 to 70 share one pattern: show the default Form10 instance, write the button's
    ''' number into its TextBox2 (Button45 writes "45"), and bring it to the front. Activate matters
    ''' when Form10 is already open behind this form, since Show alone leaves it where it is.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button39.Click
        Form10.Show()
        ' The number is passed as text. Form10 reads TextBox2 to learn which of the 32 buttons
        ' opened it.
        Form10.TextBox2.Text = "39"
        Form10.Activate()


    End Sub

    Private Sub Button40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button40.Click
        Form10.Show()
        Form10.TextBox2.Text = "40"
        Form10.Activate()
    End Sub

    Private Sub Button41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button41.Click
        Form10.Show()
        Form10.TextBox2.Text = "41"
        Form10.Activate()
    End Sub

    Private Sub Button42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button42.Click
        Form10.Show()
        Form10.TextBox2.Text = "42"
        Form10.Activate()
    End Sub

    Private Sub Button43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button43.Click
        Form10.Show()
        Form10.TextBox2.Text = "43"
        Form10.Activate()
    End Sub

    Private Sub Button44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button44.Click
        Form10.Show()
        Form10.TextBox2.Text = "44"
        Form10.Activate()
    End Sub

    Private Sub Button45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button45.Click
        Form10.Show()
        Form10.TextBox2.Text = "45"
        Form10.Activate()
    End Sub

    Private Sub Button46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button46.Click
        Form10.Show()
        Form10.TextBox2.Text = "46"
        Form10.Activate()
    End Sub

    Private Sub Button47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button47.Click
        Form10.Show()
        Form10.TextBox2.Text = "47"
        Form10.Activate()
    End Sub

    Private Sub Button48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button48.Click
        Form10.Show()
        Form10.TextBox2.Text = "48"
        Form10.Activate()
    End Sub

    Private Sub Button49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button49.Click
        Form10.Show()
        Form10.TextBox2.Text = "49"
        Form10.Activate()
    End Sub

    Private Sub Button50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button50.Click
        Form10.Show()
        Form10.TextBox2.Text = "50"
        Form10.Activate()
    End Sub

    Private Sub Button51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button51.Click
        Form10.Show()
        Form10.TextBox2.Text = "51"
        Form10.Activate()
    End Sub

    Private Sub Button52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button52.Click
        Form10.Show()
        Form10.TextBox2.Text = "52"
        Form10.Activate()
    End Sub

    Private Sub Button53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button53.Click
        Form10.Show()
        Form10.TextBox2.Text = "53"
        Form10.Activate()
    End Sub

    Private Sub Button54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button54.Click
        Form10.Show()
        Form10.TextBox2.Text = "54"
        Form10.Activate()
    End Sub

    Private Sub Button55_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button55.Click
        Form10.Show()
        Form10.TextBox2.Text = "55"
        Form10.Activate()
    End Sub

    Private Sub Button56_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button56.Click
        Form10.Show()
        Form10.TextBox2.Text = "56"
        Form10.Activate()
    End Sub

    Private Sub Button57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button57.Click
        Form10.Show()
        Form10.TextBox2.Text = "57"
        Form10.Activate()
    End Sub

    Private Sub Button58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button58.Click
        Form10.Show()
        Form10.TextBox2.Text = "58"
        Form10.Activate()
    End Sub

    Private Sub Button59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button59.Click
        Form10.Show()
        Form10.TextBox2.Text = "59"
        Form10.Activate()
    End Sub

    Private Sub Button60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button60.Click
        Form10.Show()
        Form10.TextBox2.Text = "60"
        Form10.Activate()
    End Sub

    Private Sub Button61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button61.Click
        Form10.Show()
        Form10.TextBox2.Text = "61"
        Form10.Activate()
    End Sub

    Private Sub Button62_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button62.Click
        Form10.Show()
        Form10.TextBox2.Text = "62"
        Form10.Activate()

    End Sub

    Private Sub Button63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button63.Click
        Form10.Show()
        Form10.TextBox2.Text = "63"
        Form10.Activate()

    End Sub

    Private Sub Button64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button64.Click
        Form10.Show()
        Form10.TextBox2.Text = "64"
        Form10.Activate()

    End Sub

    Private Sub Button65_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button65.Click
        Form10.Show()
        Form10.TextBox2.Text = "65"
        Form10.Activate()

    End Sub

    Private Sub Button66_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button66.Click
        Form10.Show()
        Form10.TextBox2.Text = "66"
        Form10.Activate()

    End Sub

    Private Sub Button67_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button67.Click
        Form10.Show()
        Form10.TextBox2.Text = "67"
        Form10.Activate()

    End Sub

    Private Sub Button68_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button68.Click
        Form10.Show()
        Form10.TextBox2.Text = "68"
        Form10.Activate()

    End Sub

    Private Sub Button69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button69.Click
        Form10.Show()
        Form10.TextBox2.Text = "69"
        Form10.Activate()

    End Sub

    Private Sub Button70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button70.Click
        Form10.Show()
        Form10.TextBox2.Text = "70"
        Form10.Activate()

    End Sub


    ''' <summary>
    ''' In 分割重量で統一 mode, a change to the shared weight is pushed into each dough box (TextBox28, 30,
    ''' … 50) whose filling box (TextBox27, 29, … 49) has text. For example, with TextBox27 = "30"
    ''' and TextBox29 = "", TextBox28 gets the new value and TextBox30 keeps its old one.
    ''' </summary>
    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        ' In 個別に入力 mode, or with any other ComboBox28 text, nothing is copied and each row keeps
        ' its own dough weight.
        If ComboBox28.Text = "分割重量で統一" Then
            If TextBox27.Text <> "" Then
                TextBox28.Text = TextBox20.Text
            End If
            If TextBox29.Text <> "" Then
                TextBox30.Text = TextBox20.Text
            End If
            If TextBox31.Text <> "" Then
                TextBox32.Text = TextBox20.Text
            End If
            If TextBox33.Text <> "" Then
                TextBox34.Text = TextBox20.Text
            End If
            If TextBox35.Text <> "" Then
                TextBox36.Text = TextBox20.Text
            End If
            If TextBox37.Text <> "" Then
                TextBox38.Text = TextBox20.Text
            End If
            If TextBox39.Text <> "" Then
                TextBox40.Text = TextBox20.Text
            End If
            If TextBox41.Text <> "" Then
                TextBox42.Text = TextBox20.Text
            End If
            If TextBox43.Text <> "" Then
                TextBox44.Text = TextBox20.Text
            End If
            If TextBox45.Text <> "" Then
                TextBox46.Text = TextBox20.Text
            End If
            If TextBox47.Text <> "" Then
                TextBox48.Text = TextBox20.Text
            End If
            If TextBox49.Text <> "" Then
                TextBox50.Text = TextBox20.Text
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handlers 27 to 49 cover the other direction: when a filling row changes in unified mode, its
    ''' paired dough box (the next-numbered TextBox) is reset to TextBox20. With the TextBox20
    ''' handler, this keeps every filled row equal to the shared weight whichever box is edited
    ''' first.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox28.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox30.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox31_TextChanged(sender As Object, e As EventArgs) Handles TextBox31.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox32.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox33_TextChanged(sender As Object, e As EventArgs) Handles TextBox33.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox34.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox35_TextChanged(sender As Object, e As EventArgs) Handles TextBox35.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox36.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox37_TextChanged(sender As Object, e As EventArgs) Handles TextBox37.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox38.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox39_TextChanged(sender As Object, e As EventArgs) Handles TextBox39.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox40.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox41_TextChanged(sender As Object, e As EventArgs) Handles TextBox41.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox42.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox43_TextChanged(sender As Object, e As EventArgs) Handles TextBox43.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox44.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox45_TextChanged(sender As Object, e As EventArgs) Handles TextBox45.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox46.Text = TextBox20.Text


        End If
    End Sub

    Private Sub TextBox47_TextChanged(sender As Object, e As EventArgs) Handles TextBox47.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox48.Text = TextBox20.Text


        End If
    End Sub

    ''' <summary>
    ''' The last of the twelve row pairs, TextBox49 and TextBox50, matching the last check in
    ''' TextBox20_TextChanged.
    ''' </summary>
    Private Sub TextBox49_TextChanged(sender As Object, e As EventArgs) Handles TextBox49.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then

            TextBox50.Text = TextBox20.Text


        End If
    End Sub

    ''' <summary>
    ''' This fires only for clicks on the form's own surface, not on child controls. It closes any
    ''' open tree view: each is collapsed before it is hidden, so it opens folded the next time it
    ''' is shown.
    ''' </summary>
    Private Sub Form7_Click(sender As Object, e As EventArgs) Handles Me.Click
        TreeView1.CollapseAll()
        TreeView1.Visible = False
        TreeView2.CollapseAll()
        TreeView2.Visible = False
        TreeView3.CollapseAll()
        TreeView3.Visible = False
        TreeView4.CollapseAll()
        TreeView4.Visible = False
        TreeView5.CollapseAll()
        TreeView5.Visible = False
        TreeView6.CollapseAll()
        TreeView6.Visible = False
        TreeView7.CollapseAll()
        TreeView7.Visible = False
        TreeView8.CollapseAll()
        TreeView8.Visible = False
        TreeView9.CollapseAll()
        TreeView9.Visible = False
        TreeView10.CollapseAll()
        TreeView10.Visible = False
        TreeView11.CollapseAll()
        TreeView11.Visible = False
        TreeView12.CollapseAll()
        TreeView12.Visible = False
        TreeView13.CollapseAll()
        TreeView13.Visible = False
        TreeView14.CollapseAll()
        TreeView14.Visible = False
        TreeView15.CollapseAll()
        TreeView15.Visible = False
        TreeView16.CollapseAll()
        TreeView16.Visible = False
        TreeView17.CollapseAll()
        TreeView17.Visible = False
        TreeView18.CollapseAll()
        TreeView18.Visible = False
        TreeView19.CollapseAll()
        TreeView19.Visible = False
        TreeView20.CollapseAll()
        TreeView20.Visible = False
        TreeView21.CollapseAll()
        TreeView21.Visible = False
        TreeView22.CollapseAll()
        TreeView22.Visible = False
        TreeView23.CollapseAll()
        TreeView23.Visible = False
        TreeView24.CollapseAll()
        TreeView24.Visible = False
        TreeView25.CollapseAll()
        TreeView25.Visible = False
        TreeView26.CollapseAll()
        TreeView26.Visible = False
        TreeView27.CollapseAll()
        TreeView27.Visible = False
        TreeView28.CollapseAll()
        TreeView28.Visible = False
        TreeView29.CollapseAll()
        TreeView29.Visible = False
        TreeView30.CollapseAll()
        TreeView30.Visible = False
        TreeView31.CollapseAll()
        TreeView31.Visible = False
        TreeView32.CollapseAll()
        TreeView32.Visible = False
    End Sub

    ''' <summary>
    ''' Runs after Load has filled the fields, so it sees the stored weights. An empty TextBox20
    ''' means unified mode. Otherwise the first dough box that has text and differs from TextBox20
    ''' switches to 個別に入力. For example, TextBox20 = "50", TextBox28 = "50", TextBox30 = "45" gives
    ''' 個別に入力 at the TextBox30 check. If every filled box equals TextBox20, or all are empty, the
    ''' form stays unified.
    ''' </summary>
    Private Sub Form7_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If TextBox20.Text = "" Then
            ComboBox28.Text = "分割重量で統一"
        ElseIf TextBox28.Text <> "" And TextBox20.Text <> TextBox28.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox30.Text <> "" And TextBox20.Text <> TextBox30.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox32.Text <> "" And TextBox20.Text <> TextBox32.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox34.Text <> "" And TextBox20.Text <> TextBox34.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox36.Text <> "" And TextBox20.Text <> TextBox36.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox38.Text <> "" And TextBox20.Text <> TextBox38.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox40.Text <> "" And TextBox20.Text <> TextBox40.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox42.Text <> "" And TextBox20.Text <> TextBox42.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox44.Text <> "" And TextBox20.Text <> TextBox44.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox46.Text <> "" And TextBox20.Text <> TextBox46.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox48.Text <> "" And TextBox20.Text <> TextBox48.Text Then
            ComboBox28.Text = "個別に入力"
        ElseIf TextBox50.Text <> "" And TextBox20.Text <> TextBox50.Text Then
            ComboBox28.Text = "個別に入力"
        Else
            ComboBox28.Text = "分割重量で統一"
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons are taken out of the tab order so Tab skips them. They can still be
    ''' clicked. The lists are filled as Form3's are, then the fields from the chosen product.
    ''' </summary>
    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RadioButton1.TabStop = False
        RadioButton2.TabStop = False
        SeihinForm_Load(Me)
        SeihinData_Show()
    End Sub

    ''' <summary>
    ''' Fills the fields from the ItemsData.csv line whose ID is in TextBox21. ComboBox28 is still
    ''' 個別に入力 here, so its TextChanged handlers leave the rows alone; Form7_Shown then chooses.
    ''' Fields 17 and 20 to 26 are not loaded, since the save recomputes or blanks them.
    ''' </summary>
    Private Sub SeihinData_Show()
        ' Stays Nothing when the file is missing or no line has the ID. In that case the method
        ' leaves the form as it is.
        Dim d As String() = Nothing
        Try
            If My.Computer.FileSystem.FileExists(File2) Then
                FileOpen(1, File2, OpenMode.Input)
                Do Until EOF(1)
                    ' Lines are split on plain commas with no quoting, so no stored field can hold
                    ' a comma. Line breaks inside fields are stored as <br> and turned back into
                    ' vbCrLf below.
                    Dim s As String() = Split(LineInput(1), ",")
                    ' The loop does not stop at a match. Each matching line replaces d, so if an
                    ' ID appears twice, the later line is the one loaded.
                    If s(0) = TextBox21.Text Then
                        d = s
                    End If
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Finally also runs after the Exit Sub in Catch, so file number 1 is released on the
            ' error path too.
            FileClose(1)
        End Try
        If d Is Nothing Then
            Exit Sub
        End If

        ' Field indexes are fixed positions in the CSV line. Any line that matches needs at least
        ' 20 fields, or the reads below go past the end of the array.
        TextBox1.Text = d(1)
        TextBox2.Text = d(2)
        TextBox3.Text = Replace(d(3), "<br>", vbCrLf)
        TextBox4.Text = Replace(d(4), "<br>", vbCrLf)
        ' Field 6 is the shared split weight. Form7_Shown compares every dough box against it.
        TextBox20.Text = d(6)
        TextBox26.Text = d(11)
        TextBox55.Text = Replace(d(14), "<br>", vbCrLf)
        TextBox56.Text = Replace(d(15), "<br>", vbCrLf)
        TextBox57.Text = d(16)
        ' Field 19 holds up to seven "<>"-separated parts for TextBox58 to TextBox64. "a<>b" fills
        ' TextBox58 = "a" and TextBox59 = "b" and leaves the rest unchanged. Math.Min caps the
        ' index at 6, so any parts past the seventh are ignored.
        Dim Hyouji() As String = Split(d(19), "<>")
        For i As Integer = 0 To Math.Min(6, Hyouji.Length - 1)
            Controls("TextBox" & (58 + i)).Text = Replace(Hyouji(i), "<br>", vbCrLf)
        Next

        ' Dough slot k: ComboBox(k+1) and TextBox(k+5) up to k = 14, then ComboBox15_1 to 15_5 and
        ' TextBox19_1 to 19_5; HaigoKind(k+1) throughout.
        Dim k As Integer = 0
        ' Field 5 lists dough entries separated by "<>", each entry "name#second#grams#kind". For
        ' example, "X#Y#100#Z" in slot 0 sets ComboBox1 to "X,Y", TextBox5 to "100" and HaigoKind1
        ' to "Z". An empty field skips the loop, so no slot is touched.
        If d(5) <> "" Then
            For Each h As String In Split(d(5), "<>")
                Dim v() As String = Split(h, "#")
                ' Slot 14 is the last plain pair (ComboBox15, TextBox19). Slot 15 moves to
                ' ComboBox15_1 and TextBox19_1. When the name contains JikaGenNameIni, JikaAddWord
                ' is appended, so the text shown differs from what is stored.
                Controls(If(k < 15, "ComboBox" & (k + 1), "ComboBox15_" & (k - 14))).Text = v(0) & "," & v(1) & If(v(0).Contains(JikaGenNameIni), JikaAddWord, "")
                Controls(If(k < 15, "TextBox" & (k + 5), "TextBox19_" & (k - 14))).Text = v(2)
                Controls("HaigoKind" & (k + 1)).Text = v(3)
                k = k + 1
            Next
        End If
        ' Filling slot k: ComboBox(16+k), grams in TextBox(27+2k), dough grams in TextBox(28+2k).
        k = 0
        ' Field 10 uses the same "<>" and "#" layout for filling rows. Slot 2, for example, goes
        ' to ComboBox18, TextBox31 and TextBox32. The fourth part is the stored dough weight,
        ' loaded as is rather than copied from TextBox20.
        If d(10) <> "" Then
            For Each h As String In Split(d(10), "<>")
                Dim v() As String = Split(h, "#")
                Controls("ComboBox" & (16 + k)).Text = v(0) & "," & v(1) & If(v(0).Contains(JikaGenNameIni), JikaAddWord, "")
                Controls("TextBox" & (27 + 2 * k)).Text = v(2)
                Controls("TextBox" & (28 + 2 * k)).Text = v(3)
                k = k + 1
            Next
        End If

        ' Only the exact text "g" selects RadioButton2. Any other value, including empty, selects
        ' RadioButton1.
        If d(12) = "g" Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If
        ComboBox29.Text = d(13)
        ' The tax rate is matched as exact text. "0.10" or "0.1 " would not match and would leave
        ' ComboBox30 blank.
        If d(18) = "0.1" Then
            ComboBox30.Text = "10%"
        ElseIf d(18) = "0.08" Then
            ComboBox30.Text = "8%"
        Else
            ComboBox30.Text = ""
        End If

        ' The stored image is read into memory, so the file stays free to be replaced or deleted.
        Dim ImagePath As String = Dir & "\ItemsImage\" & d(0) & d(9)
        ' TextBox51 to TextBox54 are set only when field 9 is non-empty and the file exists.
        ' Otherwise they, and PictureBox1, keep whatever they held before.
        If d(9) <> "" AndAlso My.Computer.FileSystem.FileExists(ImagePath) Then
            PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(ImagePath)))
            TextBox51.Text = d(7)
            TextBox52.Text = d(8)
            TextBox53.Text = d(9)
            TextBox54.Text = ImagePath
        End If
        ' These four boxes are cleared on every load, whether or not an image was found.
        TextBox22.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
        TextBox25.Text = ""
    End Sub



    Private Sub Label42_Click(sender As Object, e As EventArgs) Handles Label42.Click

    End Sub

    Private Sub Label37_Click(sender As Object, e As EventArgs) Handles Label37.Click

    End Sub

    Private Sub TextBox58_TextChanged(sender As Object, e As EventArgs) Handles TextBox58.TextChanged


    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click

    End Sub

    Private Sub TextBox59_TextChanged(sender As Object, e As EventArgs) Handles TextBox59.TextChanged

    End Sub

    Private Sub Label39_Click(sender As Object, e As EventArgs) Handles Label39.Click

    End Sub

    Private Sub TextBox60_TextChanged(sender As Object, e As EventArgs) Handles TextBox60.TextChanged

    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub

    Private Sub TextBox61_TextChanged(sender As Object, e As EventArgs) Handles TextBox61.TextChanged

    End Sub
End Class
