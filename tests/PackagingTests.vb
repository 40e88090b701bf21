''' <summary>
''' Tests packaging items, registered through Form26 and edited in Form27. Each is stored as a line
''' of File12 keyed H1, H2 and so on, and listed in Form1.ListBox15 with the suffix [包材等]. Register
''' fills Form26 and clicks its register button. OpenFirst builds two items and opens the first;
''' every test but the empty-name one starts from it.
''' </summary>
Public Class PackagingTests

    ''' <summary>
    ''' TextBox5 is always 100 and the tax combo is left untouched, so Form27 is expected to show
    ''' 100 and 8% for both.
    ''' </summary>
    Private Sub Register(Name As String, Category As String, Price As String)
        With Forms.Form26
            .TextBox1.Text = Name
            .ComboBox1.Text = Category
            .TextBox4.Text = Price
            .TextBox5.Text = "100"
            .Button1.PerformClick()
        End With
    End Sub

    ''' <summary>Two packaging items registered, the first opened in 包材等の修正・削除.</summary>
    Private Sub OpenFirst()
        Reset()
        Forms.Form1.Show()
        Forms.Form1.ToolStripMenuItem15.PerformClick()
        Register("ロール袋", "袋類", "10")
        Register("ケーキ箱", "箱類", "50")
        ' The item selected before ToolStripMenuItem16 is the one Form27 opens.
        Forms.Form1.ListBox15.SelectedItem = "H1,ロール袋[包材等]"
        Forms.Form1.ToolStripMenuItem16.PerformClick()
    End Sub

    <Fact>
    Public Sub RegisteringListsItemsWithConsecutiveKeys()
        Run(Sub()
                OpenFirst()
                Assert.Equal({"H1", "H2"}, Lines(File12).Select(Function(l) l.Split(","c)(0)))
                Assert.Equal({"H1,ロール袋[包材等]", "H2,ケーキ箱[包材等]"}, Forms.Form1.ListBox15.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub ModifyChangesThePriceOfTheOpenedItem()
        Run(Sub()
                OpenFirst()
                With Forms.Form27
                    ' Form27 must show the key, the name, the price, the 100 from Register, the
                    ' category, the tax, and the caption from the 税抜き setting that Reset wrote.
                    Assert.Equal({"H1", "ロール袋", "10", "100", "袋類", "8%", "(税抜き)"}, { .TextBox11.Text, .TextBox1.Text, .TextBox4.Text, .TextBox5.Text, .ComboBox1.Text, .ComboBox2.Text, .Label49.Text})
                    .TextBox4.Text = "12"
                    .Button1.PerformClick()
                End With
                Assert.Equal("修正しました。", Messages.Last())
                ' Field 3 holds the price, so only H1 changes, from 10 to 12, while H2 keeps 50.
                Assert.Equal({"12", "50"}, Lines(File12).Select(Function(l) l.Split(","c)(3)))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegisterAsNewAddsALine()
        Run(Sub()
                OpenFirst()
                Forms.Form27.Button6.PerformClick()
                ' Button6 copies the opened item under the next key, H3, appends it as the third
                ' line and selects it in the list.
                Assert.Equal("H3,ロール袋", String.Join(",", Lines(File12)(2).Split(","c).Take(2)))
                Assert.Equal("H3,ロール袋[包材等]", Forms.Form1.ListBox15.SelectedItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheLine()
        Run(Sub()
                OpenFirst()
                Forms.Form27.Button5.PerformClick()
                ' H2 keeps its key, so keys are not renumbered after a delete.
                Assert.Equal({"H2"}, Lines(File12).Select(Function(l) l.Split(","c)(0)))
                Assert.Equal({"H2,ケーキ箱[包材等]"}, Forms.Form1.ListBox15.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyNameWritesNothing()
        Run(Sub()
                Reset()
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem15.PerformClick()
                Register("", "袋類", "10")
                Assert.Equal("包材等名は必ず入力してください。", Messages.Last())
                ' File12 must not even be created when the name is empty.
                Assert.False(IO.File.Exists(File12))
            End Sub)
    End Sub

    <Fact>
    Public Sub APictureOpenElsewhereCanBeChosen()
        Run(Sub()
                OpenFirst()
                ' Another stream holds the file open read-only. The width of 4 shows the bitmap
                ' was loaded anyway, and TextBox9 receives its extension.
                PickHeldPicture(Forms.Form27.OpenFileDialog1)
                Assert.Equal(4, Forms.Form27.PictureBox1.Image.Width)
                Assert.Equal(".png", Forms.Form27.TextBox9.Text)
            End Sub)
    End Sub

End Class
