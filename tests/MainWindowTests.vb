''' <summary>
''' Checks the main window's lists after StartWithRoll, and the product search in Form6, which must
''' refuse an empty keyword and select the match in Form1.ListBox1.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartListsProductsAndIngredients()
        Run(Sub()
                StartWithRoll()
                Assert.Equal({"1,バターロール"}, Forms.Form1.ListBox1.Items.Cast(Of String)())
                ' The entries are sorted before comparing, so the order of ListBox2 does not
                ' matter here; only the "id,name" texts do.
                Assert.Equal({"1,強力粉", "2,バター"}, Forms.Form1.ListBox2.Items.Cast(Of String)().OrderBy(Function(s) s))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductSearchSelectsTheMatchAndRefusesAnEmptyKeyword()
        Run(Sub()
                StartWithRoll()
                Forms.Form6.Show()
                Pump()
                Forms.Form6.Button1.PerformClick()
                Assert.Equal("検索用の文字列を入力して下さい。", Messages.Last())
                Assert.Null(Forms.Form1.ListBox1.SelectedItem)

                Forms.Form6.TextBox1.Text = "ロール"
                ' No answers the find-next prompt, so the search stops with the match left
                ' selected.
                Answers.Enqueue(DialogResult.No)
                Forms.Form6.Button1.PerformClick()
                Assert.Equal("[1,バターロール]が見つかりました。次を検索しますか？", Messages.Last())
                Assert.Equal("1,バターロール", Forms.Form1.ListBox1.SelectedItem)
            End Sub)
    End Sub

End Class
