''' <summary>
''' Tests the first start and the food-database steps. With no config file, Form19 must refuse to go
''' on until a tax basis is chosen, then write the setting and download the database file. A second
''' test checks how Form20 groups the foods. A third points the shared Fooddb_Xml_Url at a local XML
''' file and expects the connection message.
''' </summary>
Public Class FirstStartAndFooddbTests

    <Fact>
    Public Sub FirstStartAsksForTheTaxThenDownloadsTheFoodDatabase()
        Run(Sub()
                ' With config:=Nothing, Reset writes no ConfigFile, the case in which Form19 is
                ' expected to be visible once Pump has let the start's events run.
                Reset(config:=Nothing)
                Forms.Form1.Show()
                Pump()
                Assert.True(Forms.Form19.Visible)
                Forms.Form19.Button1.PerformClick()
                Assert.Equal("「税抜き」「税込み」のいずれかを選択してください。", Messages.Last())
                ' A refused choice must leave no ConfigFile behind.
                Assert.False(IO.File.Exists(ConfigFile))

                Forms.Form19.RadioButton2.Checked = True
                Forms.Form19.Button1.PerformClick()
                ' Only the first three fields of the last line are compared: the tax basis, the
                ' csv name and the name that also appears as the source; later fields may hold
                ' anything.
                Assert.Equal({"税込み", "fooddb_stub_1.csv", "食品成分表（テスト用の抜粋）"}, Lines(ConfigFile).Last().Split(","c).Take(3))
                Assert.True(IO.File.Exists(Dir & "\fooddb_stub_1.csv"))
                Assert.Equal("税込み", Config1)
            End Sub)
    End Sub

    <Fact>
    Public Sub BrowserListsEachFoodUnderItsGroup()
        Run(Sub()
                Reset()
                Forms.Form1.Show()
                Pump()
                Forms.Form1.ToolStripMenuItem18.PerformClick()
                Dim Groups = Forms.Form20.TreeView1.Nodes
                Assert.Equal(18, Groups.Count)
                Assert.Equal({"小麦粉 薄力粉 1等", "小麦粉 強力粉 1等"}, Groups(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                Assert.Equal({"無発酵バター 有塩バター"}, Groups(13).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                Assert.Equal("出典：食品成分表（テスト用の抜粋）", Forms.Form20.Label1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnswerWithoutFooddbGivesTheConnectionMessage()
        Dim Saved As String = Fooddb_Xml_Url
        Dim Xml As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Xml, "<fooddb_info><fooddb_name>x</fooddb_name></fooddb_info>")
        Try
            ' Fooddb_Xml_Url is shared module state, so it is saved first and restored in Finally,
            ' or later tests would read this file.
            Fooddb_Xml_Url = New Uri(Xml).AbsoluteUri
            Run(Sub()
                    Reset()
                    Forms.Form1.Show()
                    Pump()
                    Assert.Contains("リモートサーバとの接続がうまくいきませんでした。", Messages)
                    Assert.False(IO.File.Exists(Dir & "\fooddb_stub_1.csv"))
                End Sub)
        Finally
            Fooddb_Xml_Url = Saved
        End Try
    End Sub

End Class
