' Holds the program's global state as public module fields: data, output, settings and licence
' file paths built once at startup from the Documents folder, the local application-data folder
' and the working directory, plus parallel older-folder paths used when converting earlier data.
' It also holds the category name lists, the label and tag strings, the tooltip stylesheet, and a
' large set of Decimal and String working fields that any code in the project can read and
' overwrite. Item_Load reads the items CSV into Form1's list boxes, sorting each row into one of
' two lists by its third column, then rebuilds ListBox1 from both for searching.
Partial Module Module1
    Public MyDocumentDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' Environment.CurrentDirectory is the process working directory at the moment the module
    ''' initialises, which is not necessarily the executable's folder, so VersionCheckPro,
    ''' EditionCheckPro and KyodakuTextFile all depend on how the program was started.
    ''' </summary>
    Public ProDir As String = Environment.CurrentDirectory
    Public DirName As String = "GenkaKeisanJouou3.0"
    ''' <summary>
    ''' PrePreDir and PreDir name the data folders of earlier releases; only the PrePre* and Pre*
    ''' paths below point into them.
    ''' </summary>
    Public PrePreDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ShouhinKanriJouou"
    Public PreDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\GenkaKeisanJouou"
    ''' <summary>
    ''' Field initialisers run once, so assigning DirName later does not change Dir or any path
    ''' built from Dir.
    ''' </summary>
    Public Dir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" + DirName
    Public BackUpDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\GenkaKeisanJouou3.0(BackUp)"

    Public AppDataDirName As String = "GenkaKeisanJouou"
    Public AppDataDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" + AppDataDirName

    '前バージョンからコンバート用 2.0.x -> 3.0
    Public PrePreFile As String = PrePreDir & "\IngData.dat"
    Public PreFile As String = PreDir & "\IngData.csv"

    ''' <summary>
    ''' Each current data file has matching Pre/PrePre names, e.g. File2, PreFile2 and PrePreFile2
    ''' for the items data, where the oldest form is .dat rather than .csv.
    ''' </summary>
    Public File As String = Dir & "\IngData.csv"
    Public PrePreFile2 As String = PrePreDir & "\ItemsData.dat"
    Public PreFile2 As String = PreDir & "\ItemsData.csv"
    Public File2 As String = Dir & "\ItemsData.csv"

    Public File3 As String = Dir & "\IngData.htm"
    Public File4 As String = Dir & "\ItemsData.htm"
    Public File5 As String = Dir & "\IngDataIchiran.htm"
    Public PreFile6 As String = PreDir & "\JikaIngData.csv"
    Public File6 As String = Dir & "\JikaIngData.csv"
    Public File12 As String = Dir & "\PkgData.csv"
    Public File7 As String = Dir & "\JikaIngData.htm"
    Public File8 As String = Dir & "\JikaIngDataIchiran.htm"
    Public File9 As String = Dir & "\ItemsDataIchiran.htm"
    Public File10 As String = Dir & "\ItemsDataIchiranOnlyGenka.htm"

    Public File11 As String = Dir & "\Fooddb_Page.htm"
    ''' <summary>
    ''' ConfigFile and WhichItemPageFile have no As clause, so they are typed Object although they
    ''' hold Strings.
    ''' </summary>
    Public ConfigFile = Dir & "\Config.jouou"
    Public WhichItemPageFile = Dir & "\WhichItemPage.jouou"

    ''' <summary>
    ''' The licence and consent records live under the local application-data folder, not under Dir,
    ''' so they are kept apart from the data folder and its backup.
    ''' </summary>
    Public licenceFile As String = AppDataDir & "\licence.jouou"
    Public KyodakuDoneFile As String = AppDataDir & "\KyodakuDoneData.jouou"
    Public KyodakuTextFile As String = ProDir & "\File\" & "使用許諾条件.txt"

    Public RemoteDatabase As String = "https://www.apps-vendor.example/apps/gkj/licence/admin.cgi"
    Public Fooddb_Xml_Url As String = "https://www.apps-vendor.example/apps/gkj/licence/fooddb.xml"

    ''' <summary>
    ''' Fooddb_Data_Url and Fooddb_Data_File have no initialiser and stay Nothing until something
    ''' assigns them.
    ''' </summary>
    Public Fooddb_Data_Url As String
    Public Fooddb_Data_File As String

    Public ProName As String = "原価計算女王"
    Public ProVcName As String = "バージョンチェック"
    Public ProEcName As String = "エディションチェック"
    Public ProVersion As String = "3.0"
    ''' <summary>
    ''' ProEdition is appended after ProVersion in ShokiGamen, so "3.0" and "4" give a page name
    ''' ending "shokigamen3.04.htm".
    ''' </summary>
    Public ProEdition As String = "4"

    ''' <summary>
    ''' With ProVersion "3.0", ExpFile becomes "GKJ3.0" plus the suffix plus ".zip", and DataName
    ''' becomes "GKJ3.0.dat".
    ''' </summary>
    Public ExpFileName As String = "GKJ" & ProVersion & "エクスポート"
    Public ExpFile As String = ExpFileName & ".zip"
    Public DataName As String = "GKJ" & ProVersion & ".dat"
    Public DisposedFileName = "GenkaKeisanJouou_disposed.exe"

    ''' <summary>
    ''' The checker executable names join the name and version with no separator, e.g. ProVcName
    ''' &amp; "3.0" &amp; ".exe" in the ProDir folder.
    ''' </summary>
    Public VersionCheckPro As String = ProDir & "\" + ProVcName & ProVersion & ".exe"
    Public EditionCheckPro As String = ProDir & "\" + ProEcName & ProVersion & ".exe"

    Public HtId As String = "YOUR_HTTP_USER"
    Public HtPass As String = "YOUR_HTTP_PASSWORD"

    Public Official_Url As String = "https://gkj.apps-vendor.example/"
    Public Manual_Url As String = "https://gkj.apps-vendor.example/?mode=manual"
    Public Bl_Url As String = "https://gkj.apps-vendor.example/?mode=bl"
    Public Dh_Url As String = "https://gkj.apps-vendor.example/?mode=dh"

    Public ShokiGamen As String = "https://www.apps-vendor.example/apps/gkj/shokigamen/shokigamen" & ProVersion & ProEdition & ".htm"

    Public Fooddb_ShokiGamen As String = "https://www.apps-vendor.example/apps/gkj/fooddb_shokigamen/fooddb_shokigamen" & ProVersion & ".htm"
    Public Fooddb_ShokiGamen2 As String = "https://www.apps-vendor.example/apps/gkj/fooddb_shokigamen/fooddb_shokigamen2" & ProVersion & ".htm"

    ''' <summary>
    ''' GenBunrui has 24 categories, ItemBunrui 14 and PkgBunrui 6, and each list ends with "その他".
    ''' </summary>
    Public GenBunrui() As String = {"粉類", "イースト・酵母", "油脂", "乳製品", "卵", "乾果物・穀物", "ナッツ類", "野菜類", "豆類", "香料",
                                        "砂糖", "塩", "クリーム", "フィリング類", "トッピング類", "総菜類", "シート類", "ソース類",
                                        "あんこ類", "冷凍食品", "冷凍生地", "改良剤", "水", "その他"}
    Public ItemBunrui() As String = {"食パン類", "ハード系", "菓子パン類", "デニッシュ類", "クロワッサン類", "テーブルロール類",
        "焼き込み調理パン類", "調理パン類", "サンドイッチ類", "ドーナツ類", "焼き菓子類", "折り込み系", "季節商品類", "その他"}
    Public PkgBunrui() As String = {"袋類", "箱類", "容器・トレー類", "シール・ラベル類", "リボン・タイ類", "その他"}

    ''' <summary>
    ''' The encoding of FileOpen, LineInput and PrintLine: Shift_JIS (the ANSI code page) on Windows,
    ''' UTF-8 under Mono, whose Microsoft.VisualBasic reads and writes UTF-8 whatever the locale.
    ''' </summary>
    Public FileIOEncoding As System.Text.Encoding = If(Type.GetType("Mono.Runtime") Is Nothing, System.Text.Encoding.GetEncoding("shift_jis"), New System.Text.UTF8Encoding(False))

    ''' <summary>
    ''' JikaAddWord and HouAddWord are bracketed tags, while JikaGenNameIni and HouNameIni are their
    ''' one-letter initials.
    ''' </summary>
    Public JikaAddWord As String = "[自家製]"
    Public HouAddWord As String = "[包材等]"

    Public DataCode_Gen As String = "(原材料)"
    Public DataCode_JikaGen As String = "(自家製原材料)"
    Public DataCode_Item As String = "(製品)"

    Public GenName As String = "原材料"
    Public JikaGenName As String = "自家製原材料"
    Public SeihinName As String = "製品"
    Public JikaGenNameIni As String = "J"
    Public HouNameIni As String = "H"

    Public ItemJuryoEveryWhere As Decimal = 0

    ''' <summary>
    ''' Item_Load overwrites StrBuff with every line it reads, so after it runs StrBuff holds the
    ''' last line of File2.
    ''' </summary>
    Public StrBuff As String
    Public StrBuff2, PreStrBuff As String
    Public Haigo, Haigo2, PERORG As String
    Public ID2 As String
    Public NewItemsData, Atta As String
    Public IngStrBuff As String
    ''' <summary>
    ''' Every name in this declaration is Decimal, because the As clause applies to the whole list.
    ''' </summary>
    Public P, P2, C, F, SS, EN, TP, TK, Y1, Y2, Y3 As Decimal
    ''' <summary>
    ''' Each quantity follows one pattern: a raw Decimal, a Show Decimal for display, and StShow
    ''' String forms (some also with a _Plain variant), kept separately for the "1", "2" and "22"
    ''' sets.
    ''' </summary>
    Public Genka1, Dai2Genka1, ShowGenka1, ShowDai2Genka1 As Decimal
    Public StShowGenka1, StShowGenka1_Plain, StShowDai2Genka1, StShowDai2Genka1_Plain As String
    Public Genka2, Dai2Genka2, ShowGenka2, ShowDai2Genka2 As Decimal
    Public StShowGenka2, StShowGenka2_Plain, StShowDai2Genka2, StShowDai2Genka2_Plain As String

    Public Calory1, ShowCalory1 As Decimal
    Public StShowCalory1 As String
    Public Calory2, ShowCalory2 As Decimal
    Public StShowCalory2 As String

    Public Fat1, ShowFat1 As Decimal
    Public StShowFat1 As String
    Public Fat2, ShowFat2 As Decimal
    Public StShowFat2 As String

    Public Seni1, ShowSeni1 As Decimal
    Public StShowSeni1 As String
    Public Seni2, ShowSeni2 As Decimal
    Public StShowSeni2 As String

    Public Shio1, ShowShio1 As Decimal
    Public StShowShio1 As String
    Public Shio2, ShowShio2 As Decimal
    Public StShowShio2 As String

    Public Tanpaku1, ShowTanpaku1 As Decimal
    Public StShowTanpaku1 As String
    Public Tanpaku2, ShowTanpaku2 As Decimal
    Public StShowTanpaku2 As String

    Public Tansui1, ShowTansui1 As Decimal
    Public StShowTansui1 As String
    Public Tansui2, ShowTansui2 As Decimal
    Public StShowTansui2 As String


    Public Yobi11, ShowYobi11 As Decimal
    Public StShowYobi11 As String
    Public Yobi12, ShowYobi12 As Decimal
    Public StShowYobi12 As String

    Public Yobi21, ShowYobi21 As Decimal
    Public StShowYobi21 As String
    Public Yobi22, ShowYobi22 As Decimal
    Public StShowYobi22 As String

    Public Yobi31, ShowYobi31 As Decimal
    Public StShowYobi31 As String
    Public Yobi32, ShowYobi32 As Decimal
    Public StShowYobi32 As String

    ''' <summary>
    ''' The PlusFill fields are a further Decimal set for cost, nutrients and the three Yobi values.
    ''' </summary>
    Public Genka2PlusFill, Dai2Genka2PlusFill As Decimal
    Public Calory2PlusFill, Fat2PlusFill, Seni2PlusFill, Shio2PlusFill, Tanpaku2PlusFill, Tansui2PlusFill As Decimal
    Public Yobi12PlusFill, Yobi22PlusFill, Yobi32PlusFill As Decimal

    Public HaigoAll, FillHaigoAll, ItemFillHaigoAll As Decimal
    Public IngCheck2 As String

    Public Genka22, ShowGenka22 As Decimal
    Public StShowGenka22 As String
    Public Dai2Genka22, ShowDai2Genka22 As Decimal
    Public StShowDai2Genka22 As String

    Public Calory22, ShowCalory22 As Decimal
    Public StShowCalory22 As String
    Public Fat22, ShowFat22 As Decimal
    Public StShowFat22 As String
    Public Seni22, ShowSeni22 As Decimal
    Public StShowSeni22 As String
    Public Shio22, ShowShio22 As Decimal
    Public StShowShio22 As String
    Public Tanpaku22, ShowTanpaku22 As Decimal
    Public StShowTanpaku22 As String
    Public Tansui22, ShowTansui22 As Decimal
    Public StShowTansui22 As String

    Public Yobi122, ShowYobi122 As Decimal
    Public StShowYobi122 As String
    Public Yobi222, ShowYobi222 As Decimal
    Public StShowYobi222 As String

    Public Yobi322, ShowYobi322 As Decimal
    Public StShowYobi322 As String

    Public GenkaRitsu, ShowGenkaRitsu As Decimal
    Public StShowGenkaRitsu As String
    Public Dai2GenkaRitsu, ShowDai2GenkaRitsu As Decimal
    Public StShowDai2GenkaRitsu As String

    Public ItemJuryo1, ItemJuryo2, ItemJuryo3, ItemJuryo4 As Decimal


    Public CalculateData, CalculateData2, CalculateData3 As String
    ''' <summary>
    ''' These Integers start at 0 by default.
    ''' </summary>
    Public IncaseDelledButSomething As Integer
    Public IncaseDelledButSomething2 As Integer

    '①コストプッシャーにコピーしたときの表示（保存）
    Public HaigoShow, Haigo2Show As String


    ''' <summary>
    ''' The stylesheet is wrapped in an HTML comment inside a style tag; .cp_tooltiptext starts
    ''' hidden with opacity 0 and becomes visible on hover of its .cp_tooltip parent, fading in over
    ''' one second, with a 5px border arrow drawn above it.
    ''' </summary>
    Public css As String = vbCrLf & "<style type=""text/css"">" & vbCrLf &
         "<!--" & vbCrLf &
        ".cp_tooltip {" & vbCrLf &
            vbTab & "position: relative;" & vbCrLf &
            vbTab & "display: inline-block;" & vbCrLf &
            vbTab & "cursor: pointer;" & vbCrLf &
            vbTab & "background: linear-gradient(transparent 60%, #f19ec2 60%);" & vbCrLf &
        "}" & vbCrLf &
        ".cp_tooltip .cp_tooltiptext {" & vbCrLf &
            vbTab & "position: absolute;" & vbCrLf &
            vbTab & "z-index: 1;" & vbCrLf &
            vbTab & "top: 120%;" & vbCrLf &
            vbTab & "left: 0;" & vbCrLf &
            vbTab & "visibility: hidden;" & vbCrLf &
            vbTab & "width: auto;" & vbCrLf &
            vbTab & "white-space: nowrap;" & vbCrLf &
            vbTab & "padding: 0.3em 0.5em;" & vbCrLf &
            vbTab & "transition: opacity 1s;" & vbCrLf &
            vbTab & "text-align: center;" & vbCrLf &
            vbTab & "opacity: 0;" & vbCrLf &
            vbTab & "color: #ffffff;" & vbCrLf &
            vbTab & "border-radius: 6px;" & vbCrLf &
            vbTab & "background-color: #da3c41;" & vbCrLf &
        "}" & vbCrLf &
        ".cp_tooltip .cp_tooltiptext::after {" & vbCrLf &
            vbTab & "position: absolute;" & vbCrLf &
            vbTab & "bottom: 100%;" & vbCrLf &
            vbTab & "left: 50%;" & vbCrLf &
            vbTab & "margin-left: -5px;" & vbCrLf &
            vbTab & "content: ' ';" & vbCrLf &
            vbTab & "border: 5px solid transparent;" & vbCrLf &
            vbTab & "border-bottom-color: #da3c41;" & vbCrLf &
        "}" & vbCrLf &
        ".cp_tooltip:hover .cp_tooltiptext {" & vbCrLf &
            vbTab & "visibility: visible;" & vbCrLf &
            vbTab & "opacity: 1;" & vbCrLf &
        "}" & vbCrLf &
        "--> " & vbCrLf &
        "</style>" & vbCrLf

    ''' <summary>
    ''' All price and nutrient check counters start explicitly at 0.
    ''' </summary>
    Public IngPriceCheck As Integer = 0
    Public IngPriceCheck2 As Integer = 0
    Public IngCaloryCheck As Integer = 0
    Public IngFatCheck As Integer = 0
    Public IngSeniCheck As Integer = 0
    Public IngShioCheck As Integer = 0
    Public IngTanpakuCheck As Integer = 0
    Public IngTansuiCheck As Integer = 0
    Public IngYobi1Check As Integer = 0
    Public IngYobi2Check As Integer = 0
    Public IngYobi3Check As Integer = 0

    Public PreIngCheck, PreIngCheck2, IngCheck As Integer

    ''' <summary>
    ''' Config1 to Config10 start as empty strings rather than Nothing.
    ''' </summary>
    Public Config1 As String = ""
    Public Config2 As String = ""
    Public Config3 As String = ""
    Public Config4 As String = ""
    Public Config5 As String = ""
    Public Config6 As String = ""
    Public Config7 As String = ""
    Public Config8 As String = ""
    Public Config9 As String = ""
    Public Config10 As String = ""

    ''' <summary>
    ''' The three lists are created empty at module initialisation, so they are never Nothing unless
    ''' reassigned.
    ''' </summary>
    Public List1 As New List(Of String) From {}
    Public List2 As New List(Of String) From {}
    Public List3 As New List(Of String) From {}


    ''' <summary>
    ''' Rebuilds ListBox3 and ListBox5 from File2 and then rebuilds ListBox1 from both; a row whose
    ''' third column is non-empty goes to ListBox3, otherwise to ListBox5, and each entry is stored
    ''' with that third column moved to the front.
    ''' </summary>
    Public Sub Item_Load()

        Try
            Form1.ListBox3.Items.Clear()
            Form1.ListBox5.Items.Clear()

            ' When File2 does not exist, the reading step is skipped, so ListBox3, ListBox5 and
            ' ListBox1 all end up empty.
            If My.Computer.FileSystem.FileExists(File2) Then
                Try
                    ' File number 1 is fixed, so this must not run while another FileOpen on
                    ' number 1 is still open, or FileOpen raises an error.
                    FileOpen(1, File2, OpenMode.Input)

                    While Not EOF(1)
                        StrBuff = LineInput(1)
                        ' A line with fewer than three comma-separated fields makes foods(2)
                        ' throw, which ends the whole load through the Catch below.
                        Dim foods() As String = Split(StrBuff, ",")

                        If foods(2) <> "" Then
                            ' For the line "a,b,c", ListBox3 receives "c,a,b".
                            Form1.ListBox3.Items.Add(foods(2) & "," & foods(0) & "," & foods(1))
                        Else
                            ' foods(2) is empty here, so entries begin with a comma, e.g. "a,b,"
                            ' becomes ",a,b".
                            Form1.ListBox5.Items.Add(foods(2) & "," & foods(0) & "," & foods(1))
                        End If
                    End While
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' Returning here skips the ListBox1 rebuild, but Finally still closes file 1
                    ' first.
                    Return
                Finally
                    FileClose(1)
                End Try
            End If


            ' ListBox1 is filled with ListBox3 entries first, then ListBox5 entries, keeping the
            ' file order within each group.
            Form1.ListBox1.Items.Clear() '検索用

            For Each item In Form1.ListBox3.Items
                ' Fields(1) and Fields(2) recover the original first two columns, so "c,a,b" adds
                ' "a,b" to ListBox1; a comma inside a column would shift these indexes.
                Dim Fields As String() = Split(item, ",")
                Form1.ListBox1.Items.Add(Fields(1) & "," & Fields(2))
            Next

            For Each item In Form1.ListBox5.Items
                Dim Fields As String() = Split(item, ",")
                Form1.ListBox1.Items.Add(Fields(1) & "," & Fields(2))
            Next
        Catch ex As Exception
            ' Errors outside the file read, such as from the list box rebuild, are only shown in a
            ' message box, and any lists already changed stay as they are.
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
