''' <summary>
''' Checks what selecting a product in Form1.ListBox1 shows. The page written to File4 must hold
''' cost, ratio and energy figures. It must show 計算不可 when the recipe names an ingredient missing
''' from Module1.File. ListBox9 must list only the selected product's fillings.
''' </summary>
Public Class ProductDisplayTests

    <Fact>
    Public Sub SelectingAProductShowsItsCostAndNutrition()
        Run(Sub()
                StartWithRoll()
                Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
                ' File4 is read straight after the selection, with no Pump, so it must be written
                ' during the selection change itself.
                Dim Page As String = IO.File.ReadAllText(File4)
                For Each Figure In {"604.44円 (税抜き)/1000g", "30.22円 (税抜き)/50g", "20.15%", "4320kcal/1000g", "強力粉", "バター"}
                    Assert.Contains(Figure, Page)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub AMissingIngredientMakesTheCostIncalculable()
        Run(Sub()
                Reset()
                ' Butter, id 2 in Roll's recipe, is left out of Module1.File.
                Put(Module1.File, Flour)
                Put(File2, Roll)
                Forms.Form1.Show()
                Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
                Dim Page As String = IO.File.ReadAllText(File4)
                Assert.Contains("計算不可", Page)
                Assert.DoesNotContain("604.44円", Page)
            End Sub)
    End Sub

    ''' <summary>
    ''' A product with a filling and no price on the other tax basis, then one with a filling and no
    ''' dough: the second lists only its own filling.
    ''' </summary>
    <Fact>
    Public Sub FillingsGiveBothCostRatiosAndDoNotCarryOver()
        Run(Sub()
                Reset()
                Put(Module1.File, Flour, Butter)
                ' Product 1 has empty fields 17 and 18 where Roll holds 162 and 0.08, and butter
                ' as its filling in field 10. Product 2 has an empty dough recipe in field 5 and
                ' flour as its filling.
                Put(File2, "1,バターロール,ばたーろーる,,,1#強力粉#400######<>2#バター#100######,50,,,,2#バター#10#50#####,150,g,テーブルロール類,,,90,,,<><><><><><><>,,,,,,,,削除厳禁",
                    "2,フィリング,ふぃりんぐ,,,,50,,,,1#強力粉#20#50#####,150,g,テーブルロール類,,,90,,,<><><><><><><>,,,,,,,,削除厳禁")
                Forms.Form1.Show()
                Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
                ' No message box may appear for the empty fields.
                Assert.Empty(Messages)
                Assert.Contains("% (税込み)/1個", IO.File.ReadAllText(File4))
                Forms.Form1.ListBox1.SelectedItem = "2,フィリング"
                ' Only product 2's flour filling is listed; butter from product 1 must not stay in
                ' ListBox9.
                Assert.Equal(1, Forms.Form1.ListBox9.Items.Count)
                Assert.Contains("強力粉", Forms.Form1.ListBox9.Items(0))
            End Sub)
    End Sub

End Class
