''' <summary>
''' Tests registering products in Form3, opened by ToolStripMenuItem4. It checks the line written to
''' File2, the refusal of an empty name, Form9's ingredient search for three slot buttons, and the
''' price caption taken from the tax setting. The expected line shows the stored layout, with the
''' dough recipe in field 5 and the filling in field 10.
''' </summary>
Public Class ProductRegistrationTests

    <Fact>
    Public Sub RegisteringWritesTheProductLineAndListsIt()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Forms.Form1.Show()
                Pump()
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                With Forms.Form3
                    .TextBox1.Text = "テストパン"
                    .ComboBox29.Text = "食パン類"
                    .ComboBox1.SelectedItem = "1,強力粉"
                    .TextBox5.Text = "400"
                    .ComboBox2.SelectedItem = "2,バター"
                    .TextBox6.Text = "100"
                    .TextBox20.Text = "50"
                    .ComboBox16.SelectedItem = "2,バター"
                    .TextBox26.Text = "10"
                    .TextBox27.Text = "50"
                    .TextBox25.Text = "150"
                    .ComboBox30.Text = "8%"
                    .TextBox52.Text = "90"
                    ' RadioButton2 is what puts g into field 12 of the written line.
                    .RadioButton2.Checked = True
                    .Button1.PerformClick()
                End With
                Assert.Equal("登録しました。", Messages.Last())
                ' Field 5 joins the two dough entries with <>. Field 10 is the filling
                ' 2#バター#10#50, from ComboBox16, TextBox26 and TextBox27. Field 11 holds
                ' TextBox25's 150, field 16 TextBox52's 90, and field 18 the 8% as 0.08. Field 2
                ' stays empty because no reading was typed.
                Assert.Equal({"1,テストパン,,,,1#強力粉#400######<>2#バター#100######,50,,,,2#バター#10#50#####,150,g,食パン類,,,90,162,0.08,<><><><><><><>,,,,,,,,削除厳禁"}, Lines(File2))
                ' The new product must be both listed and selected in the main window.
                Assert.Equal("1,テストパン", Forms.Form1.ListBox1.SelectedItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyNameWritesNothing()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                Forms.Form3.Button1.PerformClick()
                Assert.Equal("製品の名前は必ず入力してください。", Messages.Last())
                ' File2 must not even be created.
                Assert.False(IO.File.Exists(File2))
            End Sub)
    End Sub

    <Fact>
    Public Sub IngredientSearchSelectsInTheComboOfItsButton()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                ' Each button is paired with the combo that must receive the find, and Form9 is
                ' reached through the same default-instance property on every pass.
                Dim Cases = {(Forms.Form3.Button39, Forms.Form3.ComboBox2), (Forms.Form3.Button55, Forms.Form3.ComboBox15_3), (Forms.Form3.Button60, Forms.Form3.ComboBox18)}
                For Each Pair In Cases
                    Pair.Item1.PerformClick()
                    Forms.Form9.TextBox1.Text = "バター"
                    Answers.Enqueue(DialogResult.Yes)
                    Forms.Form9.Button1.PerformClick()
                    Assert.Equal("2,バター", Pair.Item2.SelectedItem)
                Next
            End Sub)
    End Sub

    ''' <summary>An empty setting counts as 税抜き; a setting changed on disk shows on the next opening.</summary>
    <Fact>
    Public Sub ThePriceCaptionFollowsTheTaxSetting()
        Run(Sub()
                ' The written config has an empty first field, the tax basis.
                Reset(",,,,,,,,,,")
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                Forms.Form3.Button1.PerformClick()
                Assert.Equal("(税抜き)", Forms.Form3.Label35.Text)
                ' Form3 is closed first, so ToolStripMenuItem4 opens it again and sets the caption
                ' anew from the rewritten ConfigFile.
                Forms.Form3.Close()
                Put(ConfigFile, "税込み,,,,,,,,,,")
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                Assert.Equal("(税込み)", Forms.Form3.Label35.Text)
            End Sub)
    End Sub

End Class
