''' <summary>
''' Tests deleting ingredients with ToolStripMenuItem10, and the checks that find what uses an
''' ingredient that is gone. Custard and Product build the lines for File6 and File2: a home-made J1
''' made from butter, and products whose recipe names flour, butter or J1. Deleting butter must
''' rewrite both Module1.File and the home-made line. The checks behind ToolStripMenuItem7 and
''' ToolStripMenuItem11 list the users of a missing ingredient in Form16 and Form17.
''' </summary>
Public Class IngredientDeletionTests

    ''' <summary>A home-made ingredient J1 whose recipe is 100 g of the raw ingredient 2 (butter).</summary>
    Private Function Custard() As String
        ' Forty-four fields, the home-made layout. Field 5 uses the recipe format of product
        ' lines: id#name#amount followed by six empty #-fields.
        Dim f(43) As String
        f(0) = "J1"
        f(1) = "カスタード"
        f(2) = "かすたーど"
        f(5) = "2#バター#100######"
        f(10) = "999"
        f(11) = "100"
        f(13) = "フィリング類"
        f(43) = "削除厳禁"
        Return String.Join(",", f)
    End Function

    ''' <summary>
    ''' A product line of 28 fields, with the recipe in field 5, 150 and g in fields 11 and 12, and
    ''' the category in field 13.
    ''' </summary>
    Private Function Product(Id As String, Name As String, Recipe As String) As String
        Return Id & "," & Name & ",よみ,,," & Recipe & ",50,,,,,150,g,菓子パン類,,,90,162,0.08,<><><><><><><>,,,,,,,,削除厳禁"
    End Function

    <Fact>
    Public Sub DeletingARawIngredientRemovesItAndRecomputesTheHomeMadeOnes()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Put(File6, Custard())
                Forms.Form1.Show()
                Forms.Form1.ListBox2.SelectedItem = "2,バター"
                Forms.Form1.ToolStripMenuItem10.PerformClick()
                ' Module1.File keeps only the flour line, so the butter line is removed whole
                ' rather than blanked.
                Assert.Equal({Flour}, Lines(Module1.File))
                Dim Recomputed = Lines(File6)(0).Split(","c)
                ' Field 11 of the custard goes from the seeded 100 to 1000, and field 10 must lose
                ' the seeded 999, so the delete recomputes the home-made lines that used butter.
                Assert.Equal("1000", Recomputed(11))
                Assert.NotEqual("999", Recomputed(10))
                Assert.DoesNotContain("2,バター", Forms.Form1.ListBox2.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAHomeMadeIngredientRemovesItsLine()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                Put(File6, Custard())
                Forms.Form1.Show()
                Forms.Form1.ListBox2.SelectedItem = "J1,カスタード[自家製]"
                Forms.Form1.ToolStripMenuItem10.PerformClick()
                ' Lines reads the file, so File6 must still exist after the delete, only with no
                ' non-empty line; Module1.File keeps both raw ingredients.
                Assert.Empty(Lines(File6))
                Assert.Equal(2, Lines(Module1.File).Length)
            End Sub)
    End Sub

    ''' <summary>
    ''' Butter is gone. A product is shown first whose home-made ingredient uses it, so a count
    ''' left by that calculation must not flag the product that uses flour only. The home-made
    ''' check, run twice, lists its find once.
    ''' </summary>
    <Fact>
    Public Sub ChecksListExactlyWhatUsesADeletedIngredient()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour)
                Put(File6, Custard())
                Put(File2, Product("1", "食パン", "1#強力粉#400######"), Product("2", "バターパン", "2#バター#100######"), Product("3", "クリームパン", "J1#カスタード#100######"))
                Forms.Form1.Show()
                Forms.Form1.ListBox1.SelectedItem = "3,クリームパン"
                Forms.Form1.ToolStripMenuItem7.PerformClick()
                ' Product 1 uses flour only, and product 3 reaches butter only through J1, which
                ' still exists in File6, so only product 2 is listed, marked ▼.
                Assert.Equal({"2,バターパン▼"}, Forms.Form16.ListBox1.Items.Cast(Of String))
                ' The whole list is compared on each pass, which would catch a second J1 appended
                ' to the first.
                For Each Check In {1, 2}
                    Forms.Form1.ToolStripMenuItem11.PerformClick()
                    Assert.Equal({"J1,カスタード[自家製]▼"}, Forms.Form17.ListBox1.Items.Cast(Of String))
                Next
                ' The checks only list; all three products stay in ListBox1.
                Assert.Equal(3, Forms.Form1.ListBox1.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub WithNoProductsTheCheckSaysSo()
        Run(Sub()
                Reset()
                Forms.Form1.Show()
                Forms.Form1.ToolStripMenuItem7.PerformClick()
                Assert.Equal("製品がひとつも登録されていません。", Messages.Last())
            End Sub)
    End Sub

End Class
