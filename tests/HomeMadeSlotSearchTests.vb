''' <summary>
''' Checks that the ingredient searches opened from Form12 and Form13 put their find into the slot
''' of the button that opened them, and that an empty keyword is refused without touching that slot.
''' </summary>
Public Class HomeMadeSlotSearchTests

    <Fact>
    Public Sub Form15FindsAnIngredientForTheThirdSlotOfForm12()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem12.PerformClick()
                Forms.Form12.Button3.PerformClick()
                ' The partial keyword 力粉 matches only 強力粉 of the two ingredients, so 1,強力粉 must be
                ' the selected item.
                Forms.Form15.TextBox1.Text = "力粉"
                ' The queued Yes answers the first message box the search shows; Ui's timer
                ' answers OK once the queue is empty.
                Answers.Enqueue(DialogResult.Yes)
                Forms.Form15.Button1.PerformClick()
                Assert.Equal("1,強力粉", Forms.Form12.ComboBox3.SelectedItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub Form14FindsAnIngredientForTheLastSlotOfForm13AndRefusesAnEmptyKeyword()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem13.PerformClick()
                Forms.Form13.Button15.PerformClick()
                Forms.Form14.Button1.PerformClick()
                Assert.Equal("検索用の文字列を入力して下さい。", Messages.Last())
                Assert.Equal("", Forms.Form13.ComboBox15.Text)
                Forms.Form14.TextBox1.Text = "バター"
                Answers.Enqueue(DialogResult.Yes)
                Forms.Form14.Button1.PerformClick()
                Assert.Equal("2,バター", Forms.Form13.ComboBox15.SelectedItem)
            End Sub)
    End Sub

End Class
