Public Class ProductDisplayTests

    <Fact>
    Public Sub SelectingAProductShowsItsCostAndNutrition()
        Run(Sub()
                StartWithRoll()
                Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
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
                Put(Module1.File, Flour)
                Put(File2, Roll)
                Forms.Form1.Show()
                Forms.Form1.ListBox1.SelectedItem = "1,バターロール"
                Dim Page As String = IO.File.ReadAllText(File4)
                Assert.Contains("計算不可", Page)
                Assert.DoesNotContain("604.44円", Page)
            End Sub)
    End Sub

End Class
