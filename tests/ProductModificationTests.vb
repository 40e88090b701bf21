''' <summary>
''' Tests editing products in Form7, opened by ToolStripMenuItem5 on the product selected in
''' Form1.ListBox1. OpenRoll writes Roll and Bread, selects Roll and opens it, calling Pump after
''' Show and after the click so pending events have run. Button1 rewrites, Button38 registers a copy
''' under a new id, and Button2 deletes. Bread is compared whole to prove that the second line is
''' left alone.
''' </summary>
Public Class ProductModificationTests

    ''' <summary>
    ''' Bread has % in field 12 and empty fields 6 and 11, unlike Roll, so a rewrite that touched it
    ''' would show.
    ''' </summary>
    Private Const Bread As String = "2,食パン,しょくぱん,,,1#強力粉#500######,,,,,,,%,食パン類,,,100,,,<><><><><><><>,,,,,,,,削除厳禁"

    ''' <summary>Two products, the first selected and opened in 製品の修正・削除.</summary>
    Private Sub OpenRoll()
        Reset()
        Put(Module1.File, Flour, Butter)
        Put(File2, Roll, Bread)
        Forms.Form1.Show()
        Pump()
        Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
        Forms.Form1.ToolStripMenuItem5.PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub OpensWithTheStoredValues()
        Run(Sub()
                OpenRoll()
                With Forms.Form7
                    ' Form7's names do not follow Form3's: here TextBox26 holds field 11 (150) and
                    ' TextBox20 holds field 6 (50), while RadioButton2 stands for the g in field
                    ' 12.
                    Assert.Equal({"1", "バターロール", "1,強力粉", "400", "2,バター", "100", "150", "90", "テーブルロール類", "50", "8%"},
                                 { .TextBox21.Text, .TextBox1.Text, .ComboBox1.Text, .TextBox5.Text, .ComboBox2.Text, .TextBox6.Text, .TextBox26.Text, .TextBox57.Text, .ComboBox29.Text, .TextBox20.Text, .ComboBox30.Text})
                    Assert.True(.RadioButton2.Checked)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub ModifyRewritesOnlyThatProduct()
        Run(Sub()
                OpenRoll()
                Forms.Form7.TextBox26.Text = "200"
                Forms.Form7.Button1.PerformClick()
                Assert.Equal("修正しました。", Messages.Last())
                ' Only field 11 changes, from 150 to 200; the recipe in field 5 is written back
                ' unchanged and Bread's line is untouched.
                Dim Saved = Lines(File2)
                Assert.Equal("200", Saved(0).Split(","c)(11))
                Assert.Equal("1#強力粉#400######<>2#バター#100######", Saved(0).Split(","c)(5))
                Assert.Equal(Bread, Saved(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegisterAsNewAddsTheNextId()
        Run(Sub()
                OpenRoll()
                Forms.Form7.Button38.PerformClick()
                Assert.Equal("登録しました。", Messages.Last())
                Dim Saved = Lines(File2)
                Assert.Equal(3, Saved.Length)
                ' The copy takes id 3, one past the largest id 2, and is appended as the third
                ' line.
                Assert.StartsWith("3,バターロール,", Saved(2))
                Assert.Contains("3,バターロール", Forms.Form1.ListBox1.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheLine()
        Run(Sub()
                OpenRoll()
                Forms.Form7.Button2.PerformClick()
                Assert.Equal({Bread}, Lines(File2))
                ' Bread keeps id 2 after the delete; ids are not renumbered.
                Assert.Equal({"2,食パン"}, Forms.Form1.ListBox1.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub WithoutASelectionTheCommandSaysSo()
        Run(Sub()
                StartWithRoll()
                Forms.Form1.ToolStripMenuItem5.PerformClick()
                Assert.Equal("製品を選択してください。", Messages.Last())
            End Sub)
    End Sub

    ''' <summary>Both buttons stop on an empty dough recipe and leave the notes as typed.</summary>
    <Fact>
    Public Sub AnEmptyRecipeKeepsTheNotesLineBreaks()
        Run(Sub()
                OpenRoll()
                With Forms.Form7
                    .TextBox3.Text = "一行目" & vbCrLf & "二行目"
                    ' Clearing both dough slots and their amounts leaves the recipe empty, which
                    ' both buttons must refuse.
                    .ComboBox1.SelectedItem = ""
                    .ComboBox2.SelectedItem = ""
                    .TextBox5.Text = ""
                    .TextBox6.Text = ""
                    For Each Button In { .Button1, .Button38}
                        Button.PerformClick()
                        Assert.StartsWith("配合(生地)の材料がひとつも入力されていません。", Messages.Last())
                        Assert.Equal("一行目" & vbCrLf & "二行目", .TextBox3.Text)
                    Next
                End With
                ' Nothing is written: File2 still holds the two original lines.
                Assert.Equal({Roll, Bread}, Lines(File2))
            End Sub)
    End Sub

    <Fact>
    Public Sub APictureOpenElsewhereCanBeChosen()
        Run(Sub()
                OpenRoll()
                ' Form7 puts 3 in TextBox23 for the chosen picture, where Form27 puts the
                ' extension.
                PickHeldPicture(Forms.Form7.OpenFileDialog1)
                Assert.Equal(4, Forms.Form7.PictureBox1.Image.Width)
                Assert.Equal("3", Forms.Form7.TextBox23.Text)
            End Sub)
    End Sub

End Class
