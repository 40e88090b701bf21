' Downloads an index XML using stored credentials, reads a data file name and a display name from
' it, and downloads that data file into the local data folder when needed. In that case it also
' rewrites the configuration line and reloads it. A helper first checks that the data file's
' resolved path stays inside the data folder. A second routine chooses the tax-setting prompt
' shown on Form19 from which earlier data folders exist and whether the configuration file and new
' folder are absent. A nested comparer gives reverse, case-insensitive ordering.
Partial Module Module1

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)>
    Public Sub Fooddb_Download()
        Call ConfigData_Read()
        Dim GET_INDEX As String = ""
        Dim myWebClient As New System.Net.WebClient
        myWebClient.Credentials = New System.Net.NetworkCredential(HtId, HtPass)
        myWebClient.Encoding = System.Text.Encoding.Default
        'ファイルを指定してダウンロードする
        GET_INDEX = myWebClient.DownloadString(Fooddb_Xml_Url)
        myWebClient.Dispose()
        Dim fooddb_load As String = ""
        Dim fooddb_name As String = ""
        Dim xmlDoc As New System.Xml.XmlDocument()
        ' Clearing the resolver stops LoadXml from fetching external DTDs or entities referenced
        ' by the downloaded text.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(GET_INDEX)
        Dim xmlNode As System.Xml.XmlElement
        xmlNode = xmlDoc.DocumentElement

        Dim nodeList_fooddb As System.Xml.XmlNodeList
        ' GetElementsByTagName searches all descendants and only the first match is used; a
        ' missing tag leaves the value as an empty string.
        nodeList_fooddb = xmlNode.GetElementsByTagName("fooddb")
        If nodeList_fooddb.Count > 0 Then
            fooddb_load = nodeList_fooddb.Item(0).InnerText
        End If
        Dim nodeList_fooddb_name As System.Xml.XmlNodeList
        nodeList_fooddb_name = xmlNode.GetElementsByTagName("fooddb_name")
        If nodeList_fooddb_name.Count > 0 Then
            fooddb_name = nodeList_fooddb_name.Item(0).InnerText
        End If

        ' A missing or empty fooddb element is treated as a failed connection, so the main form is
        ' closed before any path is built.
        If fooddb_load = "" Then
            MsgBox("リモートサーバとの接続がうまくいきませんでした。", MsgBoxStyle.Critical, "お知らせ")

            Form1.Close()
            Exit Sub
        End If

        Fooddb_Data_Url = "https://www.vendor.example/apps/gkj/licence/" & fooddb_load
        Fooddb_Data_File = Dir & "\" & fooddb_load

        ' The file name comes from the server, so a value such as "..\other" could resolve outside
        ' Dir; any such name, or an unparsable path, stops the routine here.
        If Not IsInsideFolder(Dir, Fooddb_Data_File) Then
            MsgBox("リモートサーバとの接続がうまくいきませんでした。", MsgBoxStyle.Critical, "お知らせ")

            Form1.Close()
            Exit Sub
        End If

        ' Downloads when no name is stored, the stored name differs (stored "a.db", server
        ' "b.db"), or the file is missing, but only if Dir exists. VB's And/Or evaluate every
        ' operand.
        If (Config2 = "" Or Config2 <> fooddb_load Or (Not My.Computer.FileSystem.FileExists(Fooddb_Data_File))) And My.Computer.FileSystem.DirectoryExists(Dir) Then
            Dim DataWebClient As New System.Net.WebClient()
            DataWebClient.Credentials = New System.Net.NetworkCredential(HtId, HtPass)
            DataWebClient.DownloadFile(Fooddb_Data_Url, Fooddb_Data_File)
            DataWebClient.Dispose()
            ' Rebuilds the comma-separated configuration line, replacing the second and third
            ' fields with the new file name and display name and keeping the others, with a
            ' trailing comma.
            Dim tr As String = Config1 & "," & fooddb_load & "," & fooddb_name & "," & Config4 & "," & Config5 & "," & Config6 & "," & Config7 & "," & Config8 & "," & Config9 & "," & Config10 & ","
            ' Output mode overwrites the existing configuration file.
            FileOpen(2, ConfigFile, OpenMode.Output)
            Print(2, tr)
            FileClose(2)
            ' Re-reads the configuration so the in-memory values match the line just written.
            Call ConfigData_Read()
        End If


    End Sub

    Private Function IsInsideFolder(ByVal baseDir As String, ByVal filePath As String) As Boolean
        Try
            ' The added separator stops a sibling such as "C:\data2\x" from matching base
            ' "C:\data". The length check rejects the folder itself, while "C:\data\f.db" passes.
            Dim basePath As String = System.IO.Path.GetFullPath(baseDir & "\")
            Dim fullPath As String = System.IO.Path.GetFullPath(filePath)
            Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) AndAlso fullPath.Length > basePath.Length
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Zei_Settei_And_Olddata_In_Or_Not()
        ' Applies only when the older PreDir exists while both the configuration file and the new
        ' Dir are absent.
        If My.Computer.FileSystem.DirectoryExists(PreDir) And (Not My.Computer.FileSystem.FileExists(ConfigFile)) And Not My.Computer.FileSystem.DirectoryExists(Dir) Then
            'PreDir（原価計算女王2.0）のデータが存在し、かつ新しいフォルダがない場合、税金設定画面をポップアップして、フォルダのデータコンバートはなしスルー
            Try
                Form19.Show()
                Form19.Activate()
                Form19.Label2.Text = "原価計算女王3.0からは、原材料の購入価格と製品の販売価格について、" & vbCrLf &
                    "税込み価格で入力するか、税抜き価格で入力するかをあらかじめ設定す" & vbCrLf &
                    "る必要があります。" & vbCrLf &
                    vbCrLf &
                    "これまで、原材料の購入価格と製品の販売価格を、税抜き価格で入力して" & vbCrLf &
                    "いた場合は「税抜き」に設定してください。" & vbCrLf &
                    vbCrLf &
                    "これまで、原材料の購入価格と製品の販売価格を、税込み価格で入力して" & vbCrLf &
                    "いた場合は「税込み」に設定してください。" & vbCrLf
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        ElseIf My.Computer.FileSystem.DirectoryExists(PrePreDir) And (Not My.Computer.FileSystem.FileExists(ConfigFile)) And Not My.Computer.FileSystem.DirectoryExists(Dir) Then
            'PrePreDir（商品管理女王1.2）のデータが存在し、かつ新しいフォルダがない場合、税金設定画面をポップアップして、ボタンを２つに分ける
            Try
                Form19.Show()
                Form19.Activate()
                Form19.Label2.Text = "原価計算女王3.0からは、原材料の購入価格と製品の販売価格について、" & vbCrLf &
                    "税込み価格で入力するか、税抜き価格で入力するかをあらかじめ設定す" & vbCrLf &
                    "る必要があります。" & vbCrLf &
                    vbCrLf &
                    "商品管理女王1.2の入力データが見つかりました。" & vbCrLf &
                    vbCrLf &
                    "商品管理女王1.2の入力データを原価計算女王3.0で使用するには、" & vbCrLf &
                    "原材料の購入価格と製品の販売価格の税設定を、商品管理女王1.2の時と同じに設定して、" & vbCrLf &
                    "「インポートして設定」をクリックしてください。" & vbCrLf &
                    vbCrLf &
                    "商品管理女王1.2の入力データを原価計算女王3.0で使用しない場合は、" & vbCrLf &
                    "原材料の購入価格と製品の販売価格の税設定を、「税抜き」「税込み」の" & vbCrLf &
                    "いずれかを選択して「インポートせずに設定」をクリックしてください。" & vbCrLf
                ' Only when PrePreDir data is found does the first button become the import
                ' action, with a second button shown for setting up without import.
                Form19.Button1.Text = "インポートして設定(&I)"
                Form19.Button2.Visible = True

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' Used when neither older folder qualifies, or the configuration file or new folder
            ' already exists.
            Try
                Form19.Show()
                Form19.Activate()
                Form19.Label2.Text = "原価計算女王3.0からは、原材料の購入価格と製品の販売価格について、" & vbCrLf &
                    "税込み価格で入力するか、税抜き価格で入力するかをあらかじめ設定す" & vbCrLf &
                    "る必要があります。" & vbCrLf &
                    vbCrLf &
                    "「税抜き」「税込み」いずれかを選択して、「設定」をクリックしてください。" & vbCrLf &
                    vbCrLf &
                    "8％と10％が混在するケースがほとんどですので、「税抜き」に設定することを" & vbCrLf &
                    "お勧め致します。" & vbCrLf
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Public Class myReverser
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Passing y before x reverses the comparison, so sorting gives descending,
            ' case-insensitive order, e.g. "b" before "A".
            Return New CaseInsensitiveComparer().Compare(y, x)
        End Function
    End Class
End Module
