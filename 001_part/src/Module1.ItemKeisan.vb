Option Explicit On
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Math
Imports System.Text
Imports System.IO
Imports System.IO.Compression

Partial Module Module1


    ''' <summary>
    ''' Works out one recipe record. It computes dough cost per 1000 g and per divided portion, cost
    ''' on the second tax basis, energy, nutrients and three spare items, then per-piece figures
    ''' including fillings and the cost ratio. It fills ListBox7 to ListBox10 with ingredient rows
    ''' and HaigoShow and Haigo2Show with HTML table rows, and sets the St* strings. A figure is
    ''' replaced by a 計算不可 text with a tooltip when any contributing entry is missing or lacks that
    ''' value.
    ''' </summary>
    Public Sub ItemKeisan(DataRow As String)


        ' Each Pre counter holds the number of entry lines whose value for that figure was
        ' missing, or whose divisor was empty or "0". Any non-zero count blocks that figure, for
        ' the dough and again for the piece.
        Dim PreGen As Integer
        ' PreFuka counts the lines that cannot add to the second-basis cost P2. This lets the
        ' second-basis results be blocked or shown independently of PreGen.
        Dim PreFuka As Integer
        Dim PreCalory As Integer
        Dim PreFat As Integer
        Dim PreSeni As Integer
        Dim PreEN As Integer
        Dim PreTP As Integer
        Dim PreTK As Integer
        Dim PreY1 As Integer
        Dim PreY2 As Integer
        Dim PreY3 As Integer

        ' The outer Try catches anything the inner Try blocks do not. An example is a recipe row
        ' with fewer than 17 comma fields, which fails at the field 16 test below.
        Try

        ' IngCheck counts dough and filling entries found in neither file. IngCheck2 counts
        ' homemade sub-entries not found in the ingredient file.
        IngCheck = 0
        ' IngCheck and IngCheck2 are declared outside this method, so their counts remain after
        ' the call returns. Both are reset here at the start of every recipe.
        IngCheck2 = 0


        ' The Pre counters are locals and begin at zero for each call. The dough stage and the
        ' filling stage both add to the same counters, so a missing value in either stage blocks
        ' the per-piece figure.
        PreGen = 0
        PreFuka = 0
        PreCalory = 0
        PreFat = 0
        PreSeni = 0
        PreEN = 0
        PreTP = 0
        PreTK = 0
        PreY1 = 0
        PreY2 = 0
        PreY3 = 0

        ' Every output is cleared first. A figure that is not computed this time then shows empty
        ' or Nothing rather than the previous recipe's value.
        StShowGenka1 = ""
        StShowGenka2 = ""
        StShowDai2Genka1 = ""
        StShowDai2Genka2 = ""
        StShowCalory1 = ""
        StShowCalory2 = ""
        StShowFat1 = ""
        StShowFat2 = ""
        StShowSeni1 = ""
        StShowSeni2 = ""
        StShowShio1 = ""
        StShowShio2 = ""
        StShowTanpaku1 = ""
        StShowTanpaku2 = ""
        StShowTansui1 = ""
        StShowTansui2 = ""
        StShowYobi11 = ""
        StShowYobi12 = ""
        StShowYobi21 = ""
        StShowYobi22 = ""
        StShowYobi31 = ""
        StShowYobi32 = ""

        ' Setting the sums to Nothing gives each its type's default value. P, P2, C, F, SS, EN,
        ' TP, TK, Y1, Y2 and Y3 therefore start from zero for each recipe, and the dough lines add
        ' to them below.
        P = Nothing
        P2 = Nothing
        C = Nothing
        F = Nothing
        SS = Nothing
        EN = Nothing
        TP = Nothing
        TK = Nothing
        Y1 = Nothing
        Y2 = Nothing
        Y3 = Nothing

        ' Genka1 holds the per-1000 g value, Genka2 the per-portion value and ShowGenka22 the
        ' per-piece display value. Each has a rounded Show partner, and all of them are reset here
        ' so that blocked figures do not carry over.
        Genka1 = Nothing
        ShowGenka1 = Nothing
        Genka2 = Nothing
        ShowGenka2 = Nothing
        Genka22 = Nothing
        ShowGenka22 = Nothing

        ' The Dai2 set mirrors the Genka set for the second price basis. Its texts carry
        ' OtherTaxNote instead of TaxNote.
        Dai2Genka1 = Nothing
        ShowDai2Genka1 = Nothing
        Dai2Genka2 = Nothing
        ShowDai2Genka2 = Nothing
        Dai2Genka22 = Nothing
        ShowDai2Genka22 = Nothing

        Calory1 = Nothing
        ShowCalory1 = Nothing
        Calory2 = Nothing
        ShowCalory2 = Nothing
        Calory22 = Nothing
        ShowCalory22 = Nothing

        Fat1 = Nothing
        ShowFat1 = Nothing
        Fat2 = Nothing
        ShowFat2 = Nothing
        Fat22 = Nothing
        ShowFat22 = Nothing

        Seni1 = Nothing
        ShowSeni1 = Nothing
        Seni2 = Nothing
        ShowSeni2 = Nothing
        Seni22 = Nothing
        ShowSeni22 = Nothing


        Shio1 = Nothing
        ShowShio1 = Nothing
        Shio2 = Nothing
        ShowShio2 = Nothing
        Shio22 = Nothing
        ShowShio22 = Nothing

        Tanpaku1 = Nothing
        ShowTanpaku1 = Nothing
        Tanpaku2 = Nothing
        ShowTanpaku2 = Nothing
        Tanpaku22 = Nothing
        ShowTanpaku22 = Nothing

        Tansui1 = Nothing
        ShowTansui1 = Nothing
        Tansui2 = Nothing
        ShowTansui2 = Nothing
        Tansui22 = Nothing
        ShowTansui22 = Nothing

        Yobi11 = Nothing
        ShowYobi11 = Nothing
        Yobi12 = Nothing
        ShowYobi12 = Nothing
        Yobi122 = Nothing
        ShowYobi122 = Nothing

        Yobi21 = Nothing
        ShowYobi21 = Nothing
        Yobi22 = Nothing
        ShowYobi22 = Nothing
        Yobi222 = Nothing
        ShowYobi222 = Nothing

        Yobi31 = Nothing
        ShowYobi31 = Nothing
        Yobi32 = Nothing
        ShowYobi32 = Nothing
        Yobi322 = Nothing
        ShowYobi322 = Nothing

        ' HaigoAll is the total dough grams of the recipe. It is the divisor of every per-1000 g
        ' and per-portion dough figure and of the per-portion grams in ListBox8.
        HaigoAll = Nothing
        ' HaigoShow and Haigo2Show collect HTML table rows for the dough and the fillings. They
        ' hold only the TR rows, not the surrounding table tag.
        HaigoShow = ""
        Haigo2Show = ""

        ' List1, List2 and List3 collect the codes of dough, filling and homemade sub-entries that
        ' were not found. Rows with those codes get a yellow background.
        List1.Clear()
        List2.Clear()
        List3.Clear()

        ' This local StrBuff hides any StrBuff declared at module level for the rest of the
        ' method. The text read here is therefore kept apart from it.
        Dim StrBuff As String
        StrBuff = ""

        ' The whole ingredient file is kept in strGenList for the tax-rate labels and the
        ' sub-entry lookup. The matching loops below read the same file again, line by line.
        If My.Computer.FileSystem.FileExists(File) Then
            ' Both data files are read in the encoding that FileOpen wrote them in.
            Dim r As New System.IO.StreamReader(File, FileIOEncoding)
            ' ReadToEnd reads the whole ingredient file at once, and the reader is closed straight
            ' away. The later FileOpen calls on the same path then open it without a reader still
            ' holding it.
            StrBuff = r.ReadToEnd
            r.Close()
        End If
        ' When the file is missing, StrBuff stays empty and Split returns a single empty element.
        ' The loops over this array then see one blank line.
        Dim strGenList() As String = Split(StrBuff, vbCrLf)

        Dim StrBuff6 As String
        StrBuff6 = ""
        ' The homemade file gets the same treatment. strFukaList is read only when building the
        ' sub-entry tables of entries whose code contains "J".
        If My.Computer.FileSystem.FileExists(File6) Then
            Dim r6 As New System.IO.StreamReader(File6, FileIOEncoding)
            StrBuff6 = r6.ReadToEnd
            r6.Close()
        End If
        ' Split on vbCrLf expects Windows line breaks. A file using bare LF line breaks would come
        ' back as a single element holding every line.
        Dim strFukaList() As String = Split(StrBuff6, vbCrLf)


        Dim strSplitA() As String
        ' Recipe fields used here: 5 holds the dough entries, 6 the divided weight in grams, 10
        ' the filling entries, 11 the selling price, 12 the unit text after dough gram amounts,
        ' and 16 a percentage applied to the piece weight.
        strSplitA = Split(DataRow, ",")
        ' An empty field 16 is taken as 100, which leaves the piece weight unchanged.
        If strSplitA(16) = "" Then
            ' The default is written back into strSplitA. Every later use of field 16, including
            ' the piece-weight scaling, then sees "100".
            strSplitA(16) = "100"
        End If
        Dim TaxNote As String
        TaxNote = ""

        Dim OtherTaxNote As String
        OtherTaxNote = ""

        ' Config1 "税抜き" or empty labels the first price set (P) as tax-exclusive and the second
        ' (P2) as tax-inclusive; "税込み" swaps the labels. Any other value leaves both labels empty.
        If Config1 = "税抜き" Or Config1 = "" Then
            ' Config1 is the tax setting read from the configuration. The notes are appended only
            ' to the cost and cost-ratio texts; the nutrient texts carry no tax label.
            TaxNote = " (税抜き)"
            OtherTaxNote = " (税込み)"

        ElseIf Config1 = "税込み" Then
            TaxNote = " (税込み)"
            OtherTaxNote = " (税抜き)"
        End If
        ' ListBox7 gets the dough rows in the order they are found, and ListBox8 the same rows
        ' sorted with per-portion grams. ListBox9 and ListBox10 do the same for fillings.
        Form1.ListBox7.Items.Clear()
        Form1.ListBox8.Items.Clear()
        Form1.ListBox9.Items.Clear()
        Form1.ListBox10.Items.Clear()
        ' An empty field 5 skips the whole dough stage and goes to the Else, which marks every
        ' dough figure as not computable. In that case HaigoAll stays at zero and ListBox7 and
        ' ListBox8 stay empty.
        If strSplitA(5) <> "" Then
            ' Dough entries are separated by "<>".
            Dim HaigoEntries() As String = Split(strSplitA(5), "<>")

            ' IncaseDelledButSomething is reset only here. It rises once for each match found in
            ' either file, so an entry present in both files adds 2.
            IncaseDelledButSomething = 0
            For Each HaigoEntry As String In HaigoEntries

                ' EntryFound is set to "atta" by a match in either file. It decides whether a
                ' deleted row is added and whether the stated grams must be added to HaigoAll
                ' separately.
                Dim EntryFound As String
                EntryFound = ""
                ' PreIngCheck counts matches for this entry only. A count still at zero after both
                ' searches means the entry is in neither file, and IngCheck rises.
                PreIngCheck = 0

                Dim HaigoFields() As String
                ' A dough entry has the form code#name#grams#section heading. The grams must
                ' convert to Decimal, or the Catch of this entry's Try ends the method.
                HaigoFields = Split(HaigoEntry, "#")

                ' A failure anywhere in this entry's handling is caught below and ends the method.
                ' That includes the heading test, the tax-label lookup and the added grams of an
                ' unmatched entry.
                Try
                    If My.Computer.FileSystem.FileExists(File) Then
                        ' File number 3 is reopened for every entry. The Finally at the end of
                        ' this Try closes it, together with 32, which lets the next entry open the
                        ' same numbers again.
                        FileOpen(3, File, OpenMode.Input)
                        Do Until EOF(3)
                            ' IngStrBuff is declared outside this method, so each line read here
                            ' replaces its shared value.
                            IngStrBuff = LineInput(3)

                            Dim strSplit() As String
                            ' A matching ingredient line needs at least 33 fields, because fields
                            ' up to 32 are read. The match test sits inside the Try, so a short
                            ' matching line is reported and ends the method. AndAlso skips the
                            ' name test when the code differs, so a blank or short unrelated line
                            ' does not throw.
                            strSplit = Split(IngStrBuff, ",")
                            Try

                                ' An entry matches only on both code and name. An ingredient
                                ' renamed in the file no longer matches and is treated as deleted.
                                If strSplit(0) = HaigoFields(0) AndAlso strSplit(1) = HaigoFields(1) Then


                                    ' These locals are declared fresh for each matching line. The
                                    ' divisors start at 1, and each branch below assigns the pair
                                    ' it divides before it divides.
                                    Dim Genka11 As Decimal
                                    Dim Genka12 As Decimal = 1

                                    Dim Genka21 As Decimal
                                    Dim Genka22 As Decimal = 1

                                    Dim Genka32 As Decimal = 1

                                    Dim Genka41 As Decimal
                                    Dim Genka42 As Decimal = 1

                                    Dim Genka51 As Decimal
                                    Dim Genka52 As Decimal = 1

                                    Dim Genka61 As Decimal
                                    Dim Genka62 As Decimal = 1

                                    Dim Genka71 As Decimal
                                    Dim Genka72 As Decimal = 1

                                    Dim Genka81 As Decimal
                                    Dim Genka82 As Decimal = 1

                                    Dim Genka91 As Decimal
                                    Dim Genka92 As Decimal = 1

                                    Dim Genka101 As Decimal
                                    Dim Genka102 As Decimal = 1

                                    Dim Genka111 As Decimal
                                    Dim Genka112 As Decimal = 1

                                    Dim Genka122 As Decimal = 1


                                    Dim Genka151 As Decimal
                                    Dim Genka152 As Decimal = 1

                                    Dim Genka182 As Decimal = 1

                                    Dim Genka202 As Decimal = 1

                                    Dim Genka212 As Decimal = 1

                                    Dim Genka222 As Decimal = 1

                                    Dim Genka242 As Decimal = 1

                                    Dim Genka252 As Decimal = 1

                                    Dim Genka262 As Decimal = 1

                                    Dim GB As Decimal
                                    ' The entry's grams are converted only after a match. For an
                                    ' entry found in neither file, the grams are first converted
                                    ' further down, when they are added to HaigoAll.
                                    GB = HaigoFields(2)

                                    Dim gramNoGenka As String = ""
                                    ' A missing price, or an empty or "0" amount, leaves the line
                                    ' out of P, adds to PreGen and shows "-". Any PreGen count
                                    ' marks the first-basis cost results as not computable.
                                    If strSplit(2) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                        ' The zero test compares text, so an amount such as "0.0"
                                        ' passes it. The Decimal division below then throws a
                                        ' divide-by-zero error, and the Catch ends the method.
                                        Genka11 = strSplit(2)
                                        Genka12 = strSplit(3)
                                        Dim Genka133 As Decimal = Nothing
                                        ' When field 31 is filled, it replaces the price in field
                                        ' 2. Field 3 stays the divisor either way.
                                        If strSplit(31) <> "" Then


                                            Genka151 = strSplit(31)

                                        End If
                                        ' Genka233 is the price actually used: field 31 when it is
                                        ' filled, otherwise field 2. Example: field 2 = 300, field
                                        ' 31 = 280 and field 3 = 1000 give 0.28 per gram, and 70
                                        ' for 250 g.
                                        Dim Genka233 As Decimal
                                        If strSplit(31) <> "" Then
                                            Genka233 = Genka151
                                        Else
                                            Genka233 = Genka11
                                        End If


                                        ' Example: 300 yen per 1000 g with 250 g used gives 300 ×
                                        ' 250 / 1000 = 75 yen added to P, and a per-gram value of
                                        ' 0.3.
                                        P = P + (Genka233 * GB) / Genka12
                                        ' The per-gram value is stored as unrounded text. A price
                                        ' of 100 per 3 g therefore shows every decimal digit that
                                        ' Decimal keeps for 33.33….
                                        gramNoGenka = (Genka233 / Genka12)
                                    Else
                                        PreGen = PreGen + 1
                                        gramNoGenka = "-"
                                    End If

                                    Dim gramNoGenka2 As String = ""
                                    ' The second price in field 29 is divided by the same amount
                                    ' in field 3. A missing value here counts in PreFuka and only
                                    ' blocks the second-basis cost.
                                    If strSplit(29) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                        ' Genka12 is assigned from field 3 again here. This branch
                                        ' therefore works even when the first-price branch was
                                        ' skipped because field 2 was empty.
                                        Genka12 = strSplit(3)
                                        Genka152 = strSplit(29)
                                        Dim Genka133 As Decimal = Nothing
                                        ' When field 32 is filled, it replaces field 29 as the
                                        ' second price.
                                        If strSplit(32) <> "" Then
                                            Genka262 = strSplit(32)


                                        End If
                                        Dim Genka233 As Decimal
                                        If strSplit(32) <> "" Then
                                            Genka233 = Genka262
                                        Else
                                            Genka233 = Genka152
                                        End If

                                        ' Example: a second price of 324 per 1000 g with 250 g
                                        ' used adds 324 × 250 / 1000 = 81 to P2, and 0.324 shows
                                        ' per gram.
                                        P2 = P2 + (Genka233 * GB) / Genka12
                                        gramNoGenka2 = (Genka233 / Genka12)
                                    Else
                                        PreFuka = PreFuka + 1

                                        gramNoGenka2 = "-"
                                    End If

                                    Dim gramNoCalory As String = ""
                                    ' Energy is field 4 per field 5 amount and feeds the Calory
                                    ' figures.
                                    If strSplit(4) <> "" And strSplit(5) <> "" And strSplit(5) <> "0" Then
                                        Genka21 = strSplit(4)
                                        Genka22 = strSplit(5)
                                        ' Example: 3500 kcal per 1000 g with 250 g used adds 3500
                                        ' × 250 / 1000 = 875 kcal to C, and 3.5 shows per gram.
                                        C = C + (Genka21 * GB) / Genka22
                                        gramNoCalory = (Genka21 / Genka22)
                                    Else
                                        PreCalory = PreCalory + 1

                                        gramNoCalory = "-"
                                    End If

                                    Dim gramNoFat As String = ""
                                    ' Field 11 per field 12 amount feeds the fat (Fat) figures.
                                    If strSplit(11) <> "" And strSplit(12) <> "" And strSplit(12) <> "0" Then
                                        Genka41 = strSplit(11)
                                        Genka42 = strSplit(12)
                                        ' Each nutrient follows the same pattern as energy. Value
                                        ' × grams / amount is added to its sum, value / amount is
                                        ' shown per gram, and a missing value or an empty or "0"
                                        ' amount counts in its own Pre counter.
                                        F = F + (Genka41 * GB) / Genka42
                                        gramNoFat = (Genka41 / Genka42)
                                    Else
                                        PreFat = PreFat + 1

                                        gramNoFat = "-"
                                    End If

                                    Dim gramNoSeni As String = ""
                                    ' Field 13 per field 14 amount feeds the dietary fibre (Seni)
                                    ' figures.
                                    If strSplit(13) <> "" And strSplit(14) <> "" And strSplit(14) <> "0" Then
                                        Genka51 = strSplit(13)
                                        Genka52 = strSplit(14)
                                        SS = SS + (Genka51 * GB) / Genka52
                                        gramNoSeni = (Genka51 / Genka52)
                                    Else
                                        PreSeni = PreSeni + 1

                                        gramNoSeni = "-"
                                    End If

                                    Dim gramNoEN As String = ""
                                    ' Field 15 per field 16 amount feeds the salt-equivalent
                                    ' (Shio) figures.
                                    If strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then
                                        Genka61 = strSplit(15)
                                        Genka62 = strSplit(16)
                                        ' EN is later divided into Shio1 and Shio2, while energy
                                        ' uses C. Example: 20 g per 1000 g with 250 g used adds 5
                                        ' g.
                                        EN = EN + (Genka61 * GB) / Genka62
                                        gramNoEN = (Genka61 / Genka62)
                                    Else
                                        PreEN = PreEN + 1

                                        gramNoEN = "-"
                                    End If

                                    Dim gramNoTP As String = ""
                                    ' Field 18 per field 19 amount feeds the protein (Tanpaku)
                                    ' figures.
                                    If strSplit(18) <> "" And strSplit(19) <> "" And strSplit(19) <> "0" Then
                                        Genka71 = strSplit(18)
                                        Genka72 = strSplit(19)
                                        TP = TP + (Genka71 * GB) / Genka72
                                        gramNoTP = (Genka71 / Genka72)
                                    Else
                                        PreTP = PreTP + 1

                                        gramNoTP = "-"
                                    End If

                                    Dim gramNoTK As String = ""
                                    ' Field 20 per field 21 amount feeds the carbohydrate (Tansui)
                                    ' figures.
                                    If strSplit(20) <> "" And strSplit(21) <> "" And strSplit(21) <> "0" Then
                                        Genka81 = strSplit(20)
                                        Genka82 = strSplit(21)
                                        TK = TK + (Genka81 * GB) / Genka82
                                        gramNoTK = (Genka81 / Genka82)
                                    Else
                                        PreTK = PreTK + 1

                                        gramNoTK = "-"
                                    End If

                                    Dim gramNoY1 As String = ""
                                    ' Fields 22 to 27 feed the three spare items (Yobi), in pairs
                                    ' of value and amount.
                                    If strSplit(22) <> "" And strSplit(23) <> "" And strSplit(23) <> "0" Then
                                        Genka91 = strSplit(22)
                                        Genka92 = strSplit(23)
                                        ' Example: a spare-item value of 4 per 1000 g with 250 g
                                        ' used adds 1 to Y1.
                                        Y1 = Y1 + (Genka91 * GB) / Genka92
                                        gramNoY1 = (Genka91 / Genka92)
                                    Else
                                        PreY1 = PreY1 + 1

                                        gramNoY1 = "-"
                                    End If

                                    Dim gramNoY2 As String = ""
                                    If strSplit(24) <> "" And strSplit(25) <> "" And strSplit(25) <> "0" Then
                                        Genka101 = strSplit(24)
                                        Genka102 = strSplit(25)
                                        Y2 = Y2 + (Genka101 * GB) / Genka102
                                        gramNoY2 = (Genka101 / Genka102)
                                    Else
                                        PreY2 = PreY2 + 1

                                        gramNoY2 = "-"
                                    End If


                                    Dim gramNoY3 As String = ""
                                    If strSplit(26) <> "" And strSplit(27) <> "" And strSplit(27) <> "0" Then
                                        Genka111 = strSplit(26)
                                        Genka112 = strSplit(27)
                                        Y3 = Y3 + (Genka111 * GB) / Genka112
                                        gramNoY3 = (Genka111 / Genka112)
                                    Else
                                        PreY3 = PreY3 + 1

                                        gramNoY3 = "-"
                                    End If
                                    ' A row holds the grams before the first comma, which are read
                                    ' back as the sort key, then code<>name<>11 per-gram
                                    ' values<>field 10 of the ingredient line. "-" stands where a
                                    ' value could not be computed.
                                    Form1.ListBox7.Items.Add(GB & "," & strSplit(0) & "<>" & strSplit(1) & "<>" & gramNoGenka & "<>" & gramNoGenka2 & "<>" & gramNoCalory & "<>" & gramNoFat & "<>" & gramNoSeni & "<>" & gramNoEN & "<>" & gramNoTP & "<>" & gramNoTK & "<>" & gramNoY1 & "<>" & gramNoY2 & "<>" & gramNoY3 & "<>" & strSplit(10))

                                    ' HaigoAll grows by the entry's grams on each match. A code
                                    ' and name present in both files therefore adds its grams
                                    ' twice.
                                    HaigoAll = HaigoAll + GB
                                    PreIngCheck = PreIngCheck + 1
                                    ' An entry that matches in both files counts twice here and
                                    ' also in PreIngCheck.
                                    IncaseDelledButSomething = IncaseDelledButSomething + 1
                                    EntryFound = "atta"

                                    ' Exit Do makes only the first line with the same code and
                                    ' name count. Later duplicate lines are ignored.
                                    Exit Do
                                End If
                            Catch ex As Exception
                                ' Any conversion error on a matching line, such as a non-numeric
                                ' price or gram amount, ends the whole method after the Finally
                                ' has closed the files. The globals keep the values built so far.
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        Loop


                    End If
                    ' Entries without "J" in the code get their deleted row right after the
                    ' ingredient-file search. Entries with "J" get theirs after the homemade-file
                    ' search below.
                    If EntryFound = "" And HaigoFields(0).Contains("J") = False Then

                        ' The deleted row splits into the same 14 "<>" parts as a found row: code,
                        ' name with (削除済), eleven "-" values and a "-" trailing field. The
                        ' ListBox8 step reads these parts by index.
                        Form1.ListBox7.Items.Add(HaigoFields(2) & "," & HaigoFields(0) & "<>" & HaigoFields(1) & "(削除済)<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-")
                    End If

                    ' The homemade file is searched for every entry, whether or not the ingredient
                    ' file matched. A code and name present in both files is added once from each.
                    If My.Computer.FileSystem.FileExists(File6) Then
                        ' File number 32 is opened even when the ingredient file already matched.
                        ' A homemade line can therefore add a second row for the same entry.
                        FileOpen(32, File6, OpenMode.Input)
                        Do Until EOF(32)
                            IngStrBuff = LineInput(32)

                            Dim strSplit() As String
                            strSplit = Split(IngStrBuff, ",")
                            Try

                                If strSplit(0) = HaigoFields(0) AndAlso strSplit(1) = HaigoFields(1) Then


                                    Dim Genka11 As Decimal
                                    Dim Genka12 As Decimal = 1

                                    Dim Genka21 As Decimal
                                    Dim Genka22 As Decimal = 1

                                    Dim Genka32 As Decimal = 1

                                    Dim Genka41 As Decimal
                                    Dim Genka42 As Decimal = 1

                                    Dim Genka51 As Decimal
                                    Dim Genka52 As Decimal = 1

                                    Dim Genka61 As Decimal
                                    Dim Genka62 As Decimal = 1

                                    Dim Genka71 As Decimal
                                    Dim Genka72 As Decimal = 1

                                    Dim Genka81 As Decimal
                                    Dim Genka82 As Decimal = 1

                                    Dim Genka91 As Decimal
                                    Dim Genka92 As Decimal = 1

                                    Dim Genka101 As Decimal
                                    Dim Genka102 As Decimal = 1

                                    Dim Genka111 As Decimal
                                    Dim Genka112 As Decimal = 1

                                    Dim Genka122 As Decimal = 1


                                    Dim Genka152 As Decimal = 1

                                    Dim Genka182 As Decimal = 1

                                    Dim Genka202 As Decimal = 1

                                    Dim Genka212 As Decimal = 1

                                    Dim Genka222 As Decimal = 1

                                    Dim Genka242 As Decimal = 1

                                    Dim Genka252 As Decimal = 1

                                    Dim Genka262 As Decimal = 1

                                    Dim GB As Decimal
                                    GB = HaigoFields(2)

                                    Dim gramNoGenka As String = ""
                                    ' Homemade lines use other fields: price 10 per amount 11,
                                    ' energy 15/16, fat 17/18, fibre 19/20, salt 21/22, protein
                                    ' 23/24, carbohydrate 25/26 and spare items 27 to 32. No
                                    ' replacement price field is read.
                                    If strSplit(10) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then
                                        ' Example: a homemade price of 900 per 1500 g with 50 g
                                        ' used adds 900 × 50 / 1500 = 30 to P and shows 0.6 per
                                        ' gram.
                                        Genka11 = strSplit(10)
                                        Genka12 = strSplit(11)
                                        P = P + (Genka11 * GB) / Genka12
                                        gramNoGenka = (Genka11 / Genka12)
                                    Else
                                        PreGen = PreGen + 1
                                        gramNoGenka = "-"
                                    End If


                                    Dim gramNoGenka2 As String = ""
                                    ' The second price of a homemade item is field 34, divided by
                                    ' the same amount in field 11.
                                    If strSplit(34) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then
                                        Genka12 = strSplit(11)
                                        Genka152 = strSplit(34)
                                        P2 = P2 + (Genka152 * GB) / Genka12
                                        gramNoGenka2 = (Genka152 / Genka12)
                                    Else
                                        PreFuka = PreFuka + 1

                                        gramNoGenka2 = "-"
                                    End If

                                    Dim gramNoCalory As String = ""
                                    ' Example: 2400 kcal per 1500 g of homemade item with 50 g
                                    ' used adds 2400 × 50 / 1500 = 80 kcal to C.
                                    If strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then
                                        Genka21 = strSplit(15)
                                        Genka22 = strSplit(16)
                                        C = C + (Genka21 * GB) / Genka22
                                        gramNoCalory = (Genka21 / Genka22)
                                    Else
                                        PreCalory = PreCalory + 1

                                        gramNoCalory = "-"
                                    End If

                                    Dim gramNoFat As String = ""
                                    If strSplit(17) <> "" And strSplit(18) <> "" And strSplit(18) <> "0" Then
                                        Genka41 = strSplit(17)
                                        Genka42 = strSplit(18)
                                        F = F + (Genka41 * GB) / Genka42
                                        gramNoFat = (Genka41 / Genka42)
                                    Else
                                        PreFat = PreFat + 1

                                        gramNoFat = "-"
                                    End If

                                    Dim gramNoSeni As String = ""
                                    If strSplit(19) <> "" And strSplit(20) <> "" And strSplit(20) <> "0" Then
                                        Genka51 = strSplit(19)
                                        Genka52 = strSplit(20)
                                        SS = SS + (Genka51 * GB) / Genka52
                                        gramNoSeni = (Genka51 / Genka52)
                                    Else
                                        PreSeni = PreSeni + 1

                                        gramNoSeni = "-"
                                    End If

                                    Dim gramNoEN As String = ""
                                    If strSplit(21) <> "" And strSplit(22) <> "" And strSplit(22) <> "0" Then
                                        Genka61 = strSplit(21)
                                        Genka62 = strSplit(22)
                                        EN = EN + (Genka61 * GB) / Genka62
                                        gramNoEN = (Genka61 / Genka62)
                                    Else
                                        PreEN = PreEN + 1

                                        gramNoEN = "-"
                                    End If

                                    Dim gramNoTP As String = ""
                                    If strSplit(23) <> "" And strSplit(24) <> "" And strSplit(24) <> "0" Then
                                        Genka71 = strSplit(23)
                                        Genka72 = strSplit(24)
                                        TP = TP + (Genka71 * GB) / Genka72
                                        gramNoTP = (Genka71 / Genka72)
                                    Else
                                        PreTP = PreTP + 1

                                        gramNoTP = "-"
                                    End If

                                    Dim gramNoTK As String = ""
                                    If strSplit(25) <> "" And strSplit(26) <> "" And strSplit(26) <> "0" Then
                                        Genka81 = strSplit(25)
                                        Genka82 = strSplit(26)
                                        TK = TK + (Genka81 * GB) / Genka82
                                        gramNoTK = (Genka81 / Genka82)
                                    Else
                                        PreTK = PreTK + 1

                                        gramNoTK = "-"
                                    End If

                                    Dim gramNoY1 As String = ""
                                    If strSplit(27) <> "" And strSplit(28) <> "" And strSplit(28) <> "0" Then
                                        Genka91 = strSplit(27)
                                        Genka92 = strSplit(28)
                                        Y1 = Y1 + (Genka91 * GB) / Genka92
                                        gramNoY1 = (Genka91 / Genka92)
                                    Else
                                        PreY1 = PreY1 + 1

                                        gramNoY1 = "-"
                                    End If

                                    Dim gramNoY2 As String = ""
                                    If strSplit(29) <> "" And strSplit(30) <> "" And strSplit(30) <> "0" Then
                                        Genka101 = strSplit(29)
                                        Genka102 = strSplit(30)
                                        Y2 = Y2 + (Genka101 * GB) / Genka102
                                        gramNoY2 = (Genka101 / Genka102)
                                    Else
                                        PreY2 = PreY2 + 1

                                        gramNoY2 = "-"
                                    End If


                                    Dim gramNoY3 As String = ""
                                    If strSplit(31) <> "" And strSplit(32) <> "" And strSplit(32) <> "0" Then
                                        Genka111 = strSplit(31)
                                        Genka112 = strSplit(32)
                                        Y3 = Y3 + (Genka111 * GB) / Genka112
                                        gramNoY3 = (Genka111 / Genka112)
                                    Else
                                        PreY3 = PreY3 + 1

                                        gramNoY3 = "-"
                                    End If


                                    ' Homemade rows get [自家製] after the name, and field 6 of the
                                    ' homemade line as the trailing field.
                                    Form1.ListBox7.Items.Add(GB & "," & strSplit(0) & "<>" & strSplit(1) & "[自家製]<>" & gramNoGenka & "<>" & gramNoGenka2 & "<>" & gramNoCalory & "<>" & gramNoFat & "<>" & gramNoSeni & "<>" & gramNoEN & "<>" & gramNoTP & "<>" & gramNoTK & "<>" & gramNoY1 & "<>" & gramNoY2 & "<>" & gramNoY3 & "<>" & strSplit(6))


                                    ' A homemade match adds to HaigoAll, PreIngCheck and
                                    ' IncaseDelledButSomething in the same way as an ingredient
                                    ' match does.
                                    HaigoAll = HaigoAll + GB
                                    PreIngCheck = PreIngCheck + 1
                                    IncaseDelledButSomething = IncaseDelledButSomething + 1
                                    EntryFound = "atta"
                                    Exit Do
                                End If
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        Loop

                    End If


                    ' Example: an unmatched 100 g entry in a dough whose matched entries total
                    ' 1400 g makes HaigoAll 1500. The per-portion grams below then divide by 1500.
                    ' Non-numeric grams here throw to this entry's Catch.
                    If EntryFound = "" Then
                        ' The grams of an unmatched entry still count in HaigoAll, so the
                        ' per-portion split below uses the recipe's full stated weight. IngCheck
                        ' blocks the dough totals for such a recipe in any case.
                        HaigoAll = HaigoAll + HaigoFields(2)
                    End If
                    ' Homemade codes get their deleted row only here, after both searches. It has
                    ' [自家製] before (削除済).
                    If EntryFound = "" And HaigoFields(0).Contains("J") = True Then

                        Form1.ListBox7.Items.Add(HaigoFields(2) & "," & HaigoFields(0) & "<>" & HaigoFields(1) & "[自家製](削除済)<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-")

                    End If
                    ' An entry found in neither file is counted in IngCheck, which blocks every
                    ' dough result below. List1 keeps its code only once, so that rows with this
                    ' code are drawn yellow.
                    If PreIngCheck = 0 Then
                        ' IngCheck rises once per missing entry, so two missing entries give 2.
                        ' Only whether it is zero matters in the tests below.
                        IngCheck = IngCheck + 1

                        If List1.Contains(HaigoFields(0)) = False Then
                            List1.Add(HaigoFields(0))
                        End If


                    End If
                    ' A non-empty field 3 adds a section heading row above this entry.
                    If HaigoFields(3) <> "" Then

                        ' Reading field 3 here requires every dough entry to have four "#" parts,
                        ' even when the heading is empty. An entry with three parts throws to this
                        ' entry's Catch. The heading row spans both columns and comes before the
                        ' entry's own row.
                        HaigoShow = HaigoShow & "<TR><TD colspan=2><B>[" & HaigoFields(3) & "]</B></TD></TR>"

                    End If


                    Dim JikaWord As String
                    ' JikaAddWord is appended after the name of an entry whose code contains "J".
                    If HaigoFields(0).Contains("J") Then
                        JikaWord = JikaAddWord
                    Else
                        JikaWord = ""
                    End If

                    ' SubRows gathers the sub-entry rows, and SubTable wraps them in a nested
                    ' table placed under the entry's name. Both stay empty for codes without "J".
                    Dim SubRows As String = ""
                    Dim SubTable As String = ""
                    If HaigoFields(0).Contains("J") Then
                        Try
                            SubRows = ""
                            SubTable = ""

                            ' The in-memory homemade lines are searched by code only. The file
                            ' search above compares the name as well.
                            For Each strFuka As String In strFukaList

                                Dim JikaLineFields() As String = Split(strFuka, ",")
                                ' SubRows is not reset for each matching line. If two homemade
                                ' lines share this code, the table holds the rows of both.
                                If HaigoFields(0) = JikaLineFields(0) Then
                                    ' Field 5 of the homemade line holds its sub-entries in the
                                    ' same code#name#grams#section form.
                                    Dim SubEntries() As String = Split(JikaLineFields(5), "<>")
                                    ' SubGramsTotal starts from zero for each matching homemade
                                    ' line. A sub-entry whose grams are not numeric throws on this
                                    ' sum, and the Catch below ends the method.
                                    Dim SubGramsTotal As Decimal = Nothing
                                    For Each SubEntry As String In SubEntries
                                        Dim SubEntryFields() As String = Split(SubEntry, "#")
                                        ' SubGramsTotal is the total grams of the homemade item's
                                        ' sub-entries. If it is 0, the share division below
                                        ' throws, the Catch shows the message, and the whole
                                        ' calculation ends there.
                                        SubGramsTotal = SubGramsTotal + SubEntryFields(2)
                                    Next

                                    '自家製具材の表示
                                    For Each SubEntry As String In SubEntries
                                        Dim SubTaxRateNote As String = ""
                                        ' PreIngCheck2 is reset for each sub-entry and counts
                                        ' matching lines in the ingredient list only. A sub-entry
                                        ' that exists only in the homemade file is counted as
                                        ' missing and marked yellow, in line with home-made
                                        ' recipes taking raw ingredients only.
                                        PreIngCheck2 = 0

                                        Dim SubFields() As String
                                        SubFields = Split(SubEntry, "#")

                                        ' If File is missing, no lookup runs, so every sub-entry
                                        ' counts as missing. Otherwise the lookup uses the
                                        ' strGenList text read at the start, not the file as it is
                                        ' now.
                                        If My.Computer.FileSystem.FileExists(File) Then
                                            For Each genLine As String In strGenList

                                                ' A file ending in CRLF leaves an empty last element
                                                ' after Split, and Exit For stops at it. Any line
                                                ' after a blank line in the ingredient file is never
                                                ' searched here.
                                                If genLine = "" Then
                                                    Exit For
                                                End If
                                                Dim StrOutputList() As String
                                                StrOutputList = Split(genLine, ",")


                                                ' An empty tax-rate field 30 is taken as 0.08, which
                                                ' the label shows as 8%.
                                                If StrOutputList(30) = "" Then
                                                    StrOutputList(30) = "0.08"
                                                End If

                                                ' If several lines match, the last one sets the tax
                                                ' label.
                                                If StrOutputList(0) = SubFields(0) And StrOutputList(1) = SubFields(1) Then

                                                    PreIngCheck2 = PreIngCheck2 + 1
                                                    ' The rate text multiplied by 100 becomes a number,
                                                    ' so "0.1" shows as 10%.
                                                    SubTaxRateNote = " <small>(税率" & StrOutputList(30) * 100 & "%)</small>"
                                                End If
                                            Next

                                        End If

                                        If PreIngCheck2 = 0 Then
                                            ' The blocking tests in this method use IngCheck, not
                                            ' IngCheck2. A missing sub-entry only colours its row
                                            ' yellow; it does not stop the dough or piece figures.
                                            IngCheck2 = IngCheck2 + 1

                                            If List3.Contains(SubFields(0)) = False Then
                                                List3.Add(SubFields(0))
                                            End If


                                        End If
                                        If SubFields(3) <> "" Then
                                            ' Sub-entry headings use the same dashed border as the
                                            ' nested table's rows, so they stay inside the
                                            ' sub-table.
                                            SubRows = SubRows & "<TR><TD colspan=2 style='border:dashed 1px #CCC;'><B>[" & SubFields(3) & "]</B></TD></TR>"
                                        End If
                                        Dim SubJikaWord As String
                                        If SubFields(0).Contains("J") Then
                                            SubJikaWord = JikaAddWord
                                        Else
                                            SubJikaWord = ""
                                        End If
                                        Dim SubGrams As Decimal = Nothing
                                        ' This is the share of one sub-ingredient in the grams of
                                        ' the homemade item used in this recipe. Example:
                                        ' sub-entries of 400 g and 100 g (500 g in total) with 50
                                        ' g of the homemade item in the recipe: 400 × 50 / 500 =
                                        ' 40 g and 100 × 50 / 500 = 10 g.
                                        SubGrams = SubFields(2) * HaigoFields(2) / SubGramsTotal
                                        ' SubGrams is rounded to 2 places, then passed through
                                        ' Double.Parse and Decimal.Parse as text to drop trailing
                                        ' zeros. A value of 40.00 therefore shows as 40.
                                        SubGrams = Math.Round(SubGrams, 2, MidpointRounding.AwayFromZero)
                                        SubGrams = Double.Parse(SubGrams)
                                        SubGrams = Decimal.Parse(SubGrams)
                                        ' SubRowMarked records whether a yellow row was written.
                                        ' The plain row is added only when the code is not in
                                        ' List3, so each sub-entry gets exactly one row.
                                        Dim SubRowMarked As String = "no"

                                        ' List3 grows through the whole call. A code found missing
                                        ' at any earlier point also marks later rows with the same
                                        ' code.
                                        For Each listFukaHError As String In List3
                                            If listFukaHError = SubFields(0) Then
                                                ' The amount cell uses the recipe's unit text from
                                                ' field 12, like the dough rows, so the sub-amounts
                                                ' share the dough's unit.
                                                SubRows = SubRows & "<TR bgcolor=yellow><TD width=50% style='border:dashed 1px #CCC;'>" & SubFields(1) & SubJikaWord & SubTaxRateNote & "</TD><TD style='border:dashed 1px #CCC;'>" & SubGrams & strSplitA(12) & "</TD></TR>"
                                                SubRowMarked = "yes"
                                            End If
                                        Next
                                        If SubRowMarked = "no" Then
                                            SubRows = SubRows & "<TR><TD width=50% style='border:dashed 1px #CCC;'>" & SubFields(1) & SubJikaWord & SubTaxRateNote & "</TD><TD style='border:dashed 1px #CCC;'>" & SubGrams & strSplitA(12) & "</TD></TR>"
                                        End If
                                    Next
                                    ' SubTable is rebuilt from all the rows gathered so far each
                                    ' time a homemade line matches. The last build is the one
                                    ' placed under the entry.
                                    SubTable = "<TABLE width=95% cellpadding=3 cellspacing=0 style='border:dashed 1px #CCC;margin-top:4px;margin-left:4%;'><TBODY>" & SubRows & "</TBODY></TABLE>"

                                End If

                            Next

                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            FileClose(15)
                        End Try

                    End If
                    Dim TaxRateNote As String = ""

                    ' The tax label is looked up by code only, and the last line with that code
                    ' wins. A code not in the ingredient file gets no label.
                    For Each strFukaList2 As String In strGenList
                        Dim strSplitFZ() As String
                        strSplitFZ = Split(strFukaList2, ",")
                        ' A blank line splits into one empty field, which cannot match a non-empty
                        ' code. Field 30 is therefore read only from matching lines, and each of
                        ' them needs at least 31 fields.
                        If strSplitFZ(0) = HaigoFields(0) Then
                            If strSplitFZ(30) = "" Then
                                strSplitFZ(30) = "0.08"
                            End If

                            TaxRateNote = " <small>(税率" & strSplitFZ(30) * 100 & "%)</small>"
                        End If
                    Next


                    ' RowMarked works like SubRowMarked. List1 holds each code once, so an entry
                    ' gets either one yellow row or one plain row.
                    Dim RowMarked As String = "no"

                    ' List1 grows during the loop, so this entry is yellow if its code was not
                    ' found here or at any earlier entry.
                    For Each listHError As String In List1
                        If listHError = HaigoFields(0) Then

                            ' The dough amount is followed by the recipe's unit text from field
                            ' 12.
                            HaigoShow = HaigoShow & "<TR bgcolor=yellow><TD width=50%>" & HaigoFields(1) & JikaWord & TaxRateNote & "<br>" & SubTable & "</TD><TD valign=top>" & HaigoFields(2) & strSplitA(12) & "</TD></TR>"
                            RowMarked = "yes"
                        End If
                    Next
                    If RowMarked = "no" Then
                        ' The first cell holds the name, the homemade word, the tax label and the
                        ' nested sub-table. The second holds the grams as entered, followed by the
                        ' unit text.
                        HaigoShow = HaigoShow & "<TR><TD width=50%>" & HaigoFields(1) & JikaWord & TaxRateNote & "<br>" & SubTable & "</TD><TD valign=top>" & HaigoFields(2) & strSplitA(12) & "</TD></TR>"
                    End If


                Catch ex As Exception
                    ' This Catch handles errors outside the line searches and the sub-table. It
                    ' shows the message and ends the method; the Finally closes files 3 and 32
                    ' first.
                    MsgBox(ex.Message)
                    Exit Sub

                Finally
                    ' These closes run for every entry and also on the Exit Sub paths, so no file
                    ' number stays open when the method leaves.
                    FileClose(3)
                    FileClose(32)

                End Try
            Next


            ' The rows are split into gram keys and row text so that both can be sorted together.
            Dim myList As ArrayList = New ArrayList()
            Dim myList2 As ArrayList = New ArrayList()
            For Each itemx As String In Form1.ListBox7.Items

                ' Only the first two comma parts are used: the grams and the "<>"-joined row text
                ' after them.
                Dim RowParts() As String = Split(itemx, ",")
                ' The leading grams are converted to Double. Non-numeric text throws to the outer
                ' Catch.
                Dim RowGrams As Double = RowParts(0)
                myList2.Add(RowGrams)
                myList.Add(RowParts(1))
            Next


            ' sortArray is a two-element jagged array. Index 0 holds the row texts and index 1 the
            ' grams, both as Object arrays so that Array.Sort can move them as key and item.
            Dim sortArray As Object()() = New Object(1)() {}


            sortArray(0) = myList.ToArray()
            sortArray(1) = myList2.ToArray()

            ' myReverser compares with its arguments swapped, so the gram keys sort from largest
            ' to smallest. The Double keys are compared by value, not as text, so 250 comes before
            ' 100 and 100 before 20.
            Dim reverserClass As IComparer = New myReverser

            ' Array.Sort with these keys reorders the row text in step with the grams, in the
            ' order myReverser defines.
            Array.Sort(sortArray(1), sortArray(0), reverserClass)
            ' Array.Sort is not stable, so rows with equal grams can come out in any order
            ' relative to each other.
            Array.Sort(sortArray(1), sortArray(1), reverserClass)


            ' Rows go to ListBox8 in sorted order, largest amount first, while ListBox7 keeps the
            ' order in which the entries were found.
            For i As Integer = 0 To sortArray(0).Length - 1 Step 1

                Dim PortionGrams As String
                ' Field 6 empty or "0" means there is no divided weight, so the per-portion grams
                ' show 分割重量なし.
                If strSplitA(6) <> "" And strSplitA(6) <> "0" Then

                    ' These are the grams of this ingredient in one divided portion. Example: 250
                    ' g in a 1500 g dough with a 60 g divided weight gives 250 × 60 / 1500 = 10 g.
                    PortionGrams = sortArray(1)(i) * (strSplitA(6) / HaigoAll)
                Else
                    ' The per-portion grams above are not rounded. They go into the row as text
                    ' with whatever decimals the division produced.
                    PortionGrams = "分割重量なし"
                End If

                Dim strSplitC() As String
                ' strSplitC needs at least 14 parts. Found and deleted rows both have them, with
                ' index 13 holding the trailing field.
                strSplitC = Split(sortArray(0)(i), "<>")
                ' A ListBox8 row holds the grams, code, name, 11 per-gram values, the per-portion
                ' grams, and then the trailing field of the ingredient line.
                Form1.ListBox8.Items.Add(sortArray(1)(i) & "," & strSplitC(0) & "," & strSplitC(1) & "," & strSplitC(2) & "," & strSplitC(3) & "," & strSplitC(4) & "," & strSplitC(5) & "," & strSplitC(6) & "," & strSplitC(7) & "," & strSplitC(8) & "," & strSplitC(9) & "," & strSplitC(10) & "," & strSplitC(11) & "," & strSplitC(12) & "," & PortionGrams & "," & strSplitC(13))

            Next i


            ' The per-1000 g cost is computed only when no entry was missing and every entry had a
            ' price.
            If IngCheck = 0 And PreGen = 0 Then

                ' Nothing is the numeric 0 here, so this tests for a non-zero dough total.
                ' All-zero grams give the not-computable text.
                If HaigoAll <> Nothing Then

                    ' Example: P = 150 yen over HaigoAll = 1500 g gives 100 yen per 1000 g.
                    Genka1 = P * 1000 / HaigoAll
                    ' The rounded value goes through Double.Parse and Decimal.Parse as text, which
                    ' drops trailing zeros: 100.00 shows as 100 and 6.10 as 6.1. The same chain is
                    ' used for every shown value below.
                    ShowGenka1 = Math.Round(Genka1, 2, MidpointRounding.AwayFromZero)
                    ShowGenka1 = Double.Parse(ShowGenka1)
                    ShowGenka1 = Decimal.Parse(ShowGenka1)
                    ' The result reads, for example, 100円 (税抜き)/1000g. TaxNote already begins with
                    ' a space, and it is empty when Config1 holds neither setting.
                    StShowGenka1 = ShowGenka1 & "円" & TaxNote & "/1000g"

                Else
                    ' This text is reached only when nothing is missing and every price is
                    ' present, but the dough amounts add up to zero.
                    StShowGenka1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                ' Either a missing entry or a line without a usable price leads here. The tooltip
                ' covers both causes without saying which one applied.
                StShowGenka1 = "計算不可(<span title='価格が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If


            ' The second-basis cost uses PreFuka, so a line missing only its second price blocks
            ' only these figures.
            If IngCheck = 0 And PreFuka = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: P2 = 162 over HaigoAll = 1500 gives 162 × 1000 / 1500 = 108 per
                    ' 1000 g on the second basis.
                    Dai2Genka1 = P2 * 1000 / HaigoAll
                    ShowDai2Genka1 = Math.Round(Dai2Genka1, 2, MidpointRounding.AwayFromZero)
                    ShowDai2Genka1 = Double.Parse(ShowDai2Genka1)
                    ShowDai2Genka1 = Decimal.Parse(ShowDai2Genka1)
                    ' The second-basis text carries OtherTaxNote, which is the opposite label to
                    ' TaxNote.
                    StShowDai2Genka1 = ShowDai2Genka1 & "円" & OtherTaxNote & "/1000g"

                Else
                    StShowDai2Genka1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowDai2Genka1 = "計算不可(<span title='価格が未計算の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If


            ' Each figure below follows the same rule: it is blocked by IngCheck or by its own Pre
            ' counter, and a zero dough total gives the zero-total text.
            If IngCheck = 0 And PreCalory = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: C = 3000 kcal in a 1500 g dough gives 3000 × 1000 / 1500 = 2000
                    ' kcal per 1000 g.
                    Calory1 = C * 1000 / HaigoAll
                    ShowCalory1 = Math.Round(Calory1, 2, MidpointRounding.AwayFromZero)
                    ShowCalory1 = Double.Parse(ShowCalory1)
                    ShowCalory1 = Decimal.Parse(ShowCalory1)
                    StShowCalory1 = ShowCalory1 & "kcal/1000g"

                Else
                    StShowCalory1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりのエネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowCalory1 = "計算不可(<span title='エネルギーが未入力の原材料か削除された原材料のいずれか、または、両方があるので、1000g当たりの生地エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreFat = 0 Then

                If HaigoAll <> Nothing Then

                    ' Fat per 1000 g follows the same path. F = 45 g in 1500 g gives 30g/1000g.
                    Fat1 = F * 1000 / HaigoAll
                    ShowFat1 = Math.Round(Fat1, 2, MidpointRounding.AwayFromZero)
                    ShowFat1 = Double.Parse(ShowFat1)
                    ShowFat1 = Decimal.Parse(ShowFat1)
                    StShowFat1 = ShowFat1 & "g/1000g"

                Else
                    StShowFat1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowFat1 = "計算不可(<span title='脂質が未入力の原材料か削除された原材料のいずれか、または、両方があるので、1000g当たりの生地脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreSeni = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: SS = 6 g over HaigoAll = 1500 g gives 4g/1000g.
                    Seni1 = SS * 1000 / HaigoAll
                    ShowSeni1 = Math.Round(Seni1, 2, MidpointRounding.AwayFromZero)
                    ShowSeni1 = Double.Parse(ShowSeni1)
                    ShowSeni1 = Decimal.Parse(ShowSeni1)
                    StShowSeni1 = ShowSeni1 & "g/1000g"
                Else
                    StShowSeni1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowSeni1 = "計算不可(<span title='食物繊維総量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreEN = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: EN = 15 g over HaigoAll = 1500 g shows 10g/1000g as the salt
                    ' figure.
                    Shio1 = EN * 1000 / HaigoAll
                    ShowShio1 = Math.Round(Shio1, 2, MidpointRounding.AwayFromZero)
                    ShowShio1 = Double.Parse(ShowShio1)
                    ShowShio1 = Decimal.Parse(ShowShio1)
                    StShowShio1 = ShowShio1 & "g/1000g"

                Else
                    StShowShio1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowShio1 = "計算不可(<span title='食塩相当量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreTP = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: TP = 120 g over 1500 g shows 80g/1000g as the protein figure.
                    Tanpaku1 = TP * 1000 / HaigoAll
                    ShowTanpaku1 = Math.Round(Tanpaku1, 2, MidpointRounding.AwayFromZero)
                    ShowTanpaku1 = Double.Parse(ShowTanpaku1)
                    ShowTanpaku1 = Decimal.Parse(ShowTanpaku1)
                    StShowTanpaku1 = ShowTanpaku1 & "g/1000g"
                Else
                    StShowTanpaku1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowTanpaku1 = "計算不可(<span title='蛋白質量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreTK = 0 Then

                If HaigoAll <> Nothing Then

                    ' Example: TK = 750 g over 1500 g shows 500g/1000g as the carbohydrate figure.
                    Tansui1 = TK * 1000 / HaigoAll
                    ShowTansui1 = Math.Round(Tansui1, 2, MidpointRounding.AwayFromZero)
                    ShowTansui1 = Double.Parse(ShowTansui1)
                    ShowTansui1 = Decimal.Parse(ShowTansui1)
                    StShowTansui1 = ShowTansui1 & "g/1000g"
                Else
                    StShowTansui1 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowTansui1 = "計算不可(<span title='炭水化物量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreY1 = 0 Then

                If HaigoAll <> Nothing Then

                    ' The spare items are labelled in grams like the nutrients. Y1 = 3 over 1500 g
                    ' shows 2g/1000g.
                    Yobi11 = Y1 * 1000 / HaigoAll
                    ShowYobi11 = Math.Round(Yobi11, 2, MidpointRounding.AwayFromZero)
                    ShowYobi11 = Double.Parse(ShowYobi11)
                    ShowYobi11 = Decimal.Parse(ShowYobi11)
                    StShowYobi11 = ShowYobi11 & "g/1000g"
                Else
                    StShowYobi11 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowYobi11 = "計算不可(<span title='予備項目1の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreY2 = 0 Then

                If HaigoAll <> Nothing Then

                    Yobi21 = Y2 * 1000 / HaigoAll
                    ShowYobi21 = Math.Round(Yobi21, 2, MidpointRounding.AwayFromZero)
                    ShowYobi21 = Double.Parse(ShowYobi21)
                    ShowYobi21 = Decimal.Parse(ShowYobi21)
                    StShowYobi21 = ShowYobi21 & "g/1000g"
                Else
                    StShowYobi21 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの蛋白質量を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowYobi21 = "計算不可(<span title='予備項目2の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの予備項目2の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

            If IngCheck = 0 And PreY3 = 0 Then

                If HaigoAll <> Nothing Then

                    Yobi31 = Y3 * 1000 / HaigoAll
                    ShowYobi31 = Math.Round(Yobi31, 2, MidpointRounding.AwayFromZero)
                    ShowYobi31 = Double.Parse(ShowYobi31)
                    ShowYobi31 = Decimal.Parse(ShowYobi31)
                    StShowYobi31 = ShowYobi31 & "g/1000g"
                Else
                    StShowYobi31 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、生地1000g当たりの蛋白質量を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else
                StShowYobi31 = "計算不可(<span title='予備項目3の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、生地1000g当たりの予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If


            ' With field 6 empty or "0", every per-portion figure gets the text saying a divided
            ' weight is needed.
            If strSplitA(6) <> "" And strSplitA(6) <> "0" Then

                ' The per-portion cost needs the same conditions as the per-1000 g cost, plus a
                ' divided weight in field 6 that is neither empty nor "0".
                If PreGen = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then


                        ' Example with the same dough: P = 150, HaigoAll = 1500 and a 60 g divided
                        ' weight give 150 × 60 / 1500 = 6 yen per portion.
                        Genka2 = P * strSplitA(6) / HaigoAll
                        ShowGenka2 = Math.Round(Genka2, 2, MidpointRounding.AwayFromZero)
                        ShowGenka2 = Double.Parse(ShowGenka2)
                        ShowGenka2 = Decimal.Parse(ShowGenka2)
                        ' Example text: 6円 (税抜き)/60g. The divided weight appears exactly as it was
                        ' entered in field 6.
                        StShowGenka2 = ShowGenka2 & "円" & TaxNote & "/" & strSplitA(6) & "g"

                    Else
                        ' The value is reset to Nothing so that the per-piece total at the filling
                        ' stage starts from 0.
                        Genka2 = Nothing
                        StShowGenka2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowGenka2 = "計算不可(<span title='価格が未入力の原材料がと削除された原材料のいずれか、または、両方あるので、分割重量当たりの生地原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If

                If PreFuka = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then


                        ' Example: P2 = 162, HaigoAll = 1500 and a 60 g divided weight give 162 ×
                        ' 60 / 1500 = 6.48 on the second basis.
                        Dai2Genka2 = P2 * strSplitA(6) / HaigoAll
                        ShowDai2Genka2 = Math.Round(Dai2Genka2, 2, MidpointRounding.AwayFromZero)
                        ShowDai2Genka2 = Double.Parse(ShowDai2Genka2)
                        ShowDai2Genka2 = Decimal.Parse(ShowDai2Genka2)
                        StShowDai2Genka2 = ShowDai2Genka2 & "円" & OtherTaxNote & "/" & strSplitA(6) & "g"

                    Else
                        ' Resetting to Nothing makes the second-basis piece total start from zero,
                        ' as is done for Genka2.
                        Dai2Genka2 = Nothing
                        StShowDai2Genka2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If

                Else
                    StShowDai2Genka2 = "計算不可(<span title='価格が未計算の原材料がと削除された原材料のいずれか、または、両方あるので、分割重量当たりの生地原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreCalory = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: C = 3000 kcal, a 1500 g dough and a 60 g divided weight give
                        ' 3000 × 60 / 1500 = 120 kcal per portion.
                        Calory2 = C * strSplitA(6) / HaigoAll
                        ShowCalory2 = Math.Round(Calory2, 2, MidpointRounding.AwayFromZero)
                        ShowCalory2 = Double.Parse(ShowCalory2)
                        ShowCalory2 = Decimal.Parse(ShowCalory2)
                        StShowCalory2 = ShowCalory2 & "kcal/" & strSplitA(6) & "g"

                    Else
                        Calory2 = Nothing
                        StShowCalory2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりのエネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowCalory2 = "計算不可(<span title='エネルギーが未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの生地エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreFat = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: F = 45 g with a 60 g portion of a 1500 g dough gives 45 × 60 /
                        ' 1500 = 1.8 g.
                        Fat2 = F * strSplitA(6) / HaigoAll
                        ShowFat2 = Math.Round(Fat2, 2, MidpointRounding.AwayFromZero)
                        ShowFat2 = Double.Parse(ShowFat2)
                        ShowFat2 = Decimal.Parse(ShowFat2)
                        StShowFat2 = ShowFat2 & "g/" & strSplitA(6) & "g"

                    Else
                        Fat2 = Nothing
                        StShowFat2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowFat2 = "計算不可(<span title='脂質が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreSeni = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: SS = 6 g with 60 / 1500 gives 0.24 g of fibre per portion.
                        Seni2 = SS * strSplitA(6) / HaigoAll
                        ShowSeni2 = Math.Round(Seni2, 2, MidpointRounding.AwayFromZero)
                        ShowSeni2 = Double.Parse(ShowSeni2)
                        ShowSeni2 = Decimal.Parse(ShowSeni2)
                        StShowSeni2 = ShowSeni2 & "g/" & strSplitA(6) & "g"

                    Else
                        Seni2 = Nothing
                        StShowSeni2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの生地食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowSeni2 = "計算不可(<span title='食物繊維総量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの生地食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreEN = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: EN = 15 g with 60 / 1500 gives 0.6 g of salt per portion.
                        Shio2 = EN * strSplitA(6) / HaigoAll
                        ShowShio2 = Math.Round(Shio2, 2, MidpointRounding.AwayFromZero)
                        ShowShio2 = Double.Parse(ShowShio2)
                        ShowShio2 = Decimal.Parse(ShowShio2)
                        StShowShio2 = ShowShio2 & "g/" & strSplitA(6) & "g"

                    Else
                        Shio2 = Nothing
                        StShowShio2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowShio2 = "計算不可(<span title='食塩相当量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの生地食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreTP = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: TP = 120 g with 60 / 1500 gives 4.8 g of protein per portion.
                        Tanpaku2 = TP * strSplitA(6) / HaigoAll
                        ShowTanpaku2 = Math.Round(Tanpaku2, 2, MidpointRounding.AwayFromZero)
                        ShowTanpaku2 = Double.Parse(ShowTanpaku2)
                        ShowTanpaku2 = Decimal.Parse(ShowTanpaku2)
                        StShowTanpaku2 = ShowTanpaku2 & "g/" & strSplitA(6) & "g"

                    Else
                        Tanpaku2 = Nothing
                        StShowTanpaku2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowTanpaku2 = "計算不可(<span title='蛋白質量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If
                If PreTK = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: TK = 750 g with 60 / 1500 gives 30 g of carbohydrate per
                        ' portion.
                        Tansui2 = TK * strSplitA(6) / HaigoAll
                        ShowTansui2 = Math.Round(Tansui2, 2, MidpointRounding.AwayFromZero)
                        ShowTansui2 = Double.Parse(ShowTansui2)
                        ShowTansui2 = Decimal.Parse(ShowTansui2)
                        StShowTansui2 = ShowTansui2 & "g/" & strSplitA(6) & "g"

                    Else
                        Tansui2 = Nothing
                        StShowTansui2 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowTansui2 = "計算不可(<span title='炭水化物量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreY1 = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        ' Example: Y1 = 3 with 60 / 1500 gives 0.12 g per portion for spare item
                        ' 1.
                        Yobi12 = Y1 * strSplitA(6) / HaigoAll
                        ShowYobi12 = Math.Round(Yobi12, 2, MidpointRounding.AwayFromZero)
                        ShowYobi12 = Double.Parse(ShowYobi12)
                        ShowYobi12 = Decimal.Parse(ShowYobi12)
                        StShowYobi12 = ShowYobi12 & "g/" & strSplitA(6) & "g"

                    Else
                        Yobi12 = Nothing
                        StShowYobi12 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If
                Else
                    StShowYobi12 = "計算不可(<span title='予備項目1の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreY2 = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        Yobi22 = Y2 * strSplitA(6) / HaigoAll
                        ShowYobi22 = Math.Round(Yobi22, 2, MidpointRounding.AwayFromZero)
                        ShowYobi22 = Double.Parse(ShowYobi22)
                        ShowYobi22 = Decimal.Parse(ShowYobi22)
                        StShowYobi22 = ShowYobi22 & "g/" & strSplitA(6) & "g"

                    Else
                        Yobi22 = Nothing
                        StShowYobi22 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの予備項目2の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If

                Else
                    StShowYobi22 = "計算不可(<span title='予備項目2の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの予備項目2の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreY3 = 0 And IngCheck = 0 Then

                    If HaigoAll <> Nothing Then

                        Yobi32 = Y3 * strSplitA(6) / HaigoAll
                        ShowYobi32 = Math.Round(Yobi32, 2, MidpointRounding.AwayFromZero)
                        ShowYobi32 = Double.Parse(ShowYobi32)
                        ShowYobi32 = Decimal.Parse(ShowYobi32)
                        StShowYobi32 = ShowYobi32 & "g/" & strSplitA(6) & "g"

                    Else
                        Yobi32 = Nothing
                        StShowYobi32 = "計算不可(<span title='生地の原材料の配合量がすべて0なので、分割重量当たりの予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If

                Else
                    StShowYobi32 = "計算不可(<span title='予備項目3の量が未入力の原材料か削除された原材料のいずれか、または、両方があるので、分割重量当たりの予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If


            Else
                ' In this branch Genka2 and the other per-portion values stay Nothing from the
                ' reset, so the piece totals start from zero. Field 6 is tested again at the piece
                ' stage, so the per-piece texts are also set to divided-weight texts there.
                StShowGenka2 = "計算不可(<span title='分割重量当たりの生地原価を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowDai2Genka2 = "計算不可(<span title='分割重量当たりの生地原価を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowCalory2 = "計算不可(<span title='分割重量当たりの生地エネルギーを計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowFat2 = "計算不可(<span title='分割重量当たりの生地脂質を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowSeni2 = "計算不可(<span title='分割重量当たりの生地食物繊維総量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowShio2 = "計算不可(<span title='分割重量当たりの生地食塩相当量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTanpaku2 = "計算不可(<span title='分割重量当たりの生地蛋白質量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTansui2 = "計算不可(<span title='分割重量当たりの生地炭水化物量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi12 = "計算不可(<span title='分割重量当たりの生地の予備項目1の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi22 = "計算不可(<span title='分割重量当たりの生地の予備項目2の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi32 = "計算不可(<span title='分割重量当たりの生地の予備項目3の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            End If

        Else
            ' This branch runs when field 5 holds no dough entries. Every dough figure is marked
            ' not computable.
            StShowGenka1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowDai2Genka1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowCalory1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowFat1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowSeni1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowShio1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowTanpaku1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowTansui1 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi11 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地の予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi21 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地の予備項目2の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi31 = "計算不可(<span title='原材料がひとつも入力されていないので、1000g当たりの生地の予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            ' The per-portion texts are set here too, because no per-portion figure can exist
            ' without dough entries. Genka2 and the others stay Nothing, so any fillings start the
            ' piece totals from zero.
            StShowGenka2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地原価を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowDai2Genka2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地原価を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowCalory2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowFat2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地脂質を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowSeni2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowShio2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowTanpaku2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowTansui2 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi12 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地の予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi22 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地の予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
            StShowYobi32 = "計算不可(<span title='原材料がひとつも入力されていないので、分割重量当たりの生地の予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
        End If
        ' The per-piece totals start from the dough's per-portion values, and each filling line
        ' adds to them. Where a dough value was not computed it is still Nothing, so that total
        ' starts from 0; the Pre counters then keep it from being shown.
        Genka2PlusFill = Genka2
        Dai2Genka2PlusFill = Dai2Genka2
        Calory2PlusFill = Calory2
        Fat2PlusFill = Fat2
        Seni2PlusFill = Seni2
        Shio2PlusFill = Shio2
        Tanpaku2PlusFill = Tanpaku2
        Tansui2PlusFill = Tansui2
        Yobi12PlusFill = Yobi12
        Yobi22PlusFill = Yobi22
        Yobi32PlusFill = Yobi32



        'ここからフィル

        FillHaigoAll = Nothing
        ' ItemFillHaigoAll is the filling weight in one piece, and FillHaigoAll the filling grams
        ' as entered. Both are declared outside this method and are reset for every recipe.
        ItemFillHaigoAll = Nothing
        Dim BunkatsuJuryo As Decimal
        Dim TotalJuryo As Decimal
        BunkatsuJuryo = Nothing
        ' TotalJuryo starts at the divided weight, or at 0 when none is given. Filling weights are
        ' added to it below.
        If strSplitA(6) <> "" And strSplitA(6) <> "0" Then
            ' Field 6 is converted to Decimal here. Non-numeric text throws to the outer Catch
            ' before any filling is handled.
            BunkatsuJuryo = strSplitA(6)
        End If
        TotalJuryo = BunkatsuJuryo
        ' ItemJuryoEveryWhere is set now and again after the filling stage. If the method runs to
        ' the end, it holds the final piece weight.
        ItemJuryoEveryWhere = TotalJuryo

        ' An empty field 10 takes the no-filling branch, where the per-piece figures reuse the
        ' per-portion values computed above.
        If strSplitA(10) <> "" Then

            ' Filling entries have the form code#name#grams#dough grams. Unlike a dough entry,
            ' where the fourth part is a heading, here it is the dough weight that the filling
            ' grams are stated for.
            Dim HaigoEntries() As String = Split(strSplitA(10), "<>")


            ' IncaseDelledButSomething2 counts filling matches in the same way
            ' IncaseDelledButSomething counts dough matches. Duplicate lines count again here.
            IncaseDelledButSomething2 = 0
            For Each HaigoEntry As String In HaigoEntries

                Dim EntryFound As String
                EntryFound = ""
                PreIngCheck2 = 0

                Dim HaigoFields() As String
                HaigoFields = Split(HaigoEntry, "#")
                ' There is no Try around each line here. A conversion error on a matching filling
                ' line goes straight to this entry's Catch and ends the method.
                Try

                    If My.Computer.FileSystem.FileExists(File) Then
                        ' File number 4 is reopened for each filling entry, and this entry's
                        ' Finally closes it.
                        FileOpen(4, File, OpenMode.Input)
                        Do Until EOF(4)
                            IngStrBuff = LineInput(4)

                            Dim strSplit() As String
                            strSplit = Split(IngStrBuff, ",")

                            ' AndAlso skips the name test when the code differs, so a blank or
                            ' short non-matching line does not throw.
                            If strSplit(0) = HaigoFields(0) AndAlso strSplit(1) = HaigoFields(1) Then


                                Dim Genka11 As Decimal
                                Dim Genka12 As Decimal = 1

                                Dim Genka21 As Decimal
                                Dim Genka22 As Decimal = 1

                                Dim Genka32 As Decimal = 1

                                Dim Genka41 As Decimal
                                Dim Genka42 As Decimal = 1

                                Dim Genka51 As Decimal
                                Dim Genka52 As Decimal = 1

                                Dim Genka61 As Decimal
                                Dim Genka62 As Decimal = 1

                                Dim Genka71 As Decimal
                                Dim Genka72 As Decimal = 1

                                Dim Genka81 As Decimal
                                Dim Genka82 As Decimal = 1

                                Dim Genka91 As Decimal
                                Dim Genka92 As Decimal = 1

                                Dim Genka101 As Decimal
                                Dim Genka102 As Decimal = 1

                                Dim Genka111 As Decimal
                                Dim Genka112 As Decimal = 1

                                Dim Genka122 As Decimal = 1


                                Dim Genka151 As Decimal
                                Dim Genka152 As Decimal = 1

                                Dim Genka182 As Decimal = 1

                                Dim Genka202 As Decimal = 1

                                Dim Genka212 As Decimal = 1

                                Dim Genka222 As Decimal = 1

                                Dim Genka242 As Decimal = 1

                                Dim Genka252 As Decimal = 1

                                Dim Genka262 As Decimal = 1


                                Dim GB As Decimal
                                ' GB is the filling's grams and ShoushuGB the dough grams they are
                                ' stated for. A ShoushuGB of 0 makes the divisions below throw,
                                ' and the Catch of this Try then ends the method.
                                GB = HaigoFields(2)
                                Dim ShoushuGB As Decimal
                                ' ShoushuGB is converted only on a match. An empty or non-numeric
                                ' field 3 throws to this entry's Catch.
                                ShoushuGB = HaigoFields(3)


                                Dim gramNoGenka As String = ""
                                ' A line adds to the piece total only when a divided weight
                                ' exists. Without one, the Else still works out the per-gram value
                                ' for the list but counts PreGen.
                                If strSplitA(6) <> "" And strSplit(2) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                    Genka11 = strSplit(2)
                                    Genka12 = strSplit(3)
                                    Dim Genka133 As Decimal = Nothing
                                    If strSplit(31) <> "" Then


                                        Genka151 = strSplit(31)

                                    End If
                                    Dim Genka233 As Decimal
                                    If strSplit(31) <> "" Then
                                        Genka233 = Genka151
                                    Else
                                        Genka233 = Genka11
                                    End If

                                    ' The filling amount is scaled from the dough weight it is
                                    ' stated for to the divided weight. Example: custard at 500
                                    ' yen per 1000 g, 20 g per 60 g of dough, divided weight 60 g:
                                    ' 500 × 60 × 20 / (1000 × 60) = 10 yen per piece.
                                    Genka2PlusFill = Genka2PlusFill + (Genka233 * strSplitA(6) * GB) / (Genka12 * ShoushuGB)
                                    gramNoGenka = (Genka233 / Genka12)

                                Else
                                    ' The per-gram value is still computed here, so the list shows
                                    ' it even when the piece total cannot use it.
                                    PreGen = PreGen + 1
                                    If strSplit(2) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                        Genka11 = strSplit(2)
                                        Genka12 = strSplit(3)
                                        Dim Genka133 As Decimal = Nothing
                                        If strSplit(31) <> "" Then


                                            Genka151 = strSplit(31)

                                        End If
                                        Dim Genka233 As Decimal
                                        If strSplit(31) <> "" Then
                                            Genka233 = Genka151
                                        Else
                                            Genka233 = Genka11
                                        End If


                                        ' The per-gram value uses the same field 31 override as
                                        ' the added value, so the list agrees with the price that
                                        ' would have been used.
                                        gramNoGenka = (Genka233 / Genka12)

                                    Else
                                        gramNoGenka = "-"
                                    End If
                                End If

                                Dim gramNoGenka2 As String = ""
                                ' The second price is added under the same conditions as the
                                ' first, using fields 29 and 32 for the price and field 3 as the
                                ' amount.
                                If strSplitA(6) <> "" And strSplit(29) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                    Genka12 = strSplit(3)
                                    Genka152 = strSplit(29)
                                    Dim Genka133 As Decimal = Nothing
                                    If strSplit(32) <> "" Then
                                        Genka262 = strSplit(32)


                                    End If
                                    Dim Genka233 As Decimal
                                    If strSplit(32) <> "" Then
                                        Genka233 = Genka262
                                    Else
                                        Genka233 = Genka152
                                    End If
                                    ' Example: a second price of 540 per 1000 g, 20 g per 60 g of
                                    ' dough and a 60 g divided weight add 540 × 60 × 20 / (1000 ×
                                    ' 60) = 10.8.
                                    Dai2Genka2PlusFill = Dai2Genka2PlusFill + (Genka233 * strSplitA(6) * GB) / (Genka12 * ShoushuGB)
                                    gramNoGenka2 = (Genka233 / Genka12)

                                Else
                                    ' As with the first price, the per-gram second price is shown
                                    ' even when it cannot be added to the piece total.
                                    PreFuka = PreFuka + 1
                                    If strSplit(29) <> "" And strSplit(3) <> "" And strSplit(3) <> "0" Then
                                        Genka12 = strSplit(3)
                                        Genka152 = strSplit(29)
                                        Dim Genka133 As Decimal = Nothing
                                        If strSplit(32) <> "" Then
                                            Genka262 = strSplit(32)


                                        End If
                                        Dim Genka233 As Decimal
                                        If strSplit(32) <> "" Then
                                            Genka233 = Genka262
                                        Else
                                            Genka233 = Genka152
                                        End If


                                        gramNoGenka2 = (Genka233 / Genka12)

                                    Else
                                        gramNoGenka2 = "-"
                                    End If
                                End If

                                Dim gramNoCalory As String = ""
                                If strSplitA(6) <> "" And strSplit(4) <> "" And strSplit(5) <> "" And strSplit(5) <> "0" Then
                                    Genka21 = strSplit(4)
                                    Genka22 = strSplit(5)
                                    ' Example: 1200 kcal per 1000 g, 20 g per 60 g of dough and a
                                    ' 60 g divided weight add 1200 × 60 × 20 / (1000 × 60) = 24
                                    ' kcal to the piece.
                                    Calory2PlusFill = Calory2PlusFill + (Genka21 * strSplitA(6) * GB) / (Genka22 * ShoushuGB)
                                    gramNoCalory = (Genka21 / Genka22)

                                Else
                                    ' This count rises even when the line has energy values, if
                                    ' the only reason for skipping them was an empty field 6.
                                    PreCalory = PreCalory + 1
                                    If strSplit(4) <> "" And strSplit(5) <> "" And strSplit(5) <> "0" Then


                                        Genka21 = strSplit(4)
                                        Genka22 = strSplit(5)


                                        gramNoCalory = (Genka21 / Genka22)

                                    Else
                                        gramNoCalory = "-"
                                    End If
                                End If

                                Dim gramNoFat As String = ""
                                If strSplitA(6) <> "" And strSplit(11) <> "" And strSplit(12) <> "" And strSplit(12) <> "0" Then
                                    Genka41 = strSplit(11)
                                    Genka42 = strSplit(12)
                                    Fat2PlusFill = Fat2PlusFill + (Genka41 * strSplitA(6) * GB) / (Genka42 * ShoushuGB)
                                    gramNoFat = (Genka41 / Genka42)

                                Else
                                    PreFat = PreFat + 1
                                    If strSplit(11) <> "" And strSplit(12) <> "" And strSplit(12) <> "0" Then
                                        Genka41 = strSplit(11)
                                        Genka42 = strSplit(12)


                                        gramNoFat = (Genka41 / Genka42)


                                    Else
                                        gramNoFat = "-"
                                    End If
                                End If


                                Dim gramNoSeni As String = ""
                                If strSplitA(6) <> "" And strSplit(13) <> "" And strSplit(14) <> "" And strSplit(14) <> "0" Then
                                    Genka51 = strSplit(13)
                                    Genka52 = strSplit(14)
                                    Seni2PlusFill = Seni2PlusFill + (Genka51 * strSplitA(6) * GB) / (Genka52 * ShoushuGB)
                                    gramNoSeni = (Genka51 / Genka52)


                                Else
                                    PreSeni = PreSeni + 1
                                    If strSplit(13) <> "" And strSplit(14) <> "" And strSplit(14) <> "0" Then


                                        Genka51 = strSplit(13)
                                        Genka52 = strSplit(14)


                                        gramNoSeni = (Genka51 / Genka52)

                                    Else
                                        gramNoSeni = "-"
                                    End If
                                End If


                                Dim gramNoEN As String = ""
                                If strSplitA(6) <> "" And strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then
                                    Genka61 = strSplit(15)
                                    Genka62 = strSplit(16)
                                    ' Example: 5 g of salt per 1000 g, 20 g per 60 g of dough and
                                    ' a 60 g divided weight add 0.1 g.
                                    Shio2PlusFill = Shio2PlusFill + (Genka61 * strSplitA(6) * GB) / (Genka62 * ShoushuGB)
                                    gramNoEN = (Genka61 / Genka62)

                                Else
                                    PreEN = PreEN + 1
                                    If strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then


                                        Genka61 = strSplit(15)
                                        Genka62 = strSplit(16)


                                        gramNoEN = (Genka61 / Genka62)


                                    Else
                                        gramNoEN = "-"
                                    End If
                                End If

                                Dim gramNoTP As String = ""
                                If strSplitA(6) <> "" And strSplit(18) <> "" And strSplit(19) <> "" And strSplit(19) <> "0" Then
                                    Genka71 = strSplit(18)
                                    Genka72 = strSplit(19)
                                    Tanpaku2PlusFill = Tanpaku2PlusFill + (Genka71 * strSplitA(6) * GB) / (Genka72 * ShoushuGB)
                                    gramNoTP = (Genka71 / Genka72)


                                Else
                                    PreTP = PreTP + 1
                                    If strSplit(18) <> "" And strSplit(19) <> "" And strSplit(19) <> "0" Then


                                        Genka71 = strSplit(18)
                                        Genka72 = strSplit(19)


                                        gramNoTP = (Genka71 / Genka72)


                                    Else
                                        gramNoTP = "-"
                                    End If
                                End If


                                Dim gramNoTK As String = ""
                                If strSplitA(6) <> "" And strSplit(20) <> "" And strSplit(21) <> "" And strSplit(21) <> "0" Then
                                    Genka81 = strSplit(20)
                                    Genka82 = strSplit(21)
                                    Tansui2PlusFill = Tansui2PlusFill + (Genka81 * strSplitA(6) * GB) / (Genka82 * ShoushuGB)
                                    gramNoTK = (Genka81 / Genka82)


                                Else
                                    PreTK = PreTK + 1
                                    If strSplit(20) <> "" And strSplit(21) <> "" And strSplit(21) <> "0" Then


                                        Genka81 = strSplit(20)
                                        Genka82 = strSplit(21)


                                        gramNoTK = (Genka81 / Genka82)


                                    Else
                                        gramNoTK = "-"
                                    End If
                                End If


                                Dim gramNoY1 As String = ""
                                If strSplitA(6) <> "" And strSplit(22) <> "" And strSplit(23) <> "" And strSplit(23) <> "0" Then
                                    Genka91 = strSplit(22)
                                    Genka92 = strSplit(23)
                                    ' The spare items follow the same scaling, using fields 22 to
                                    ' 27 as in the dough stage.
                                    Yobi12PlusFill = Yobi12PlusFill + (Genka91 * strSplitA(6) * GB) / (Genka92 * ShoushuGB)
                                    gramNoY1 = (Genka91 / Genka92)


                                Else
                                    PreY1 = PreY1 + 1
                                    If strSplit(22) <> "" And strSplit(23) <> "" And strSplit(23) <> "0" Then


                                        Genka91 = strSplit(22)
                                        Genka92 = strSplit(23)


                                        gramNoY1 = (Genka91 / Genka92)


                                    Else
                                        gramNoY1 = "-"
                                    End If
                                End If


                                Dim gramNoY2 As String = ""
                                If strSplitA(6) <> "" And strSplit(24) <> "" And strSplit(25) <> "" And strSplit(25) <> "0" Then
                                    Genka101 = strSplit(24)
                                    Genka102 = strSplit(25)
                                    Yobi22PlusFill = Yobi22PlusFill + (Genka101 * strSplitA(6) * GB) / (Genka102 * ShoushuGB)
                                    gramNoY2 = (Genka101 / Genka102)


                                Else
                                    PreY2 = PreY2 + 1
                                    If strSplit(24) <> "" And strSplit(25) <> "" And strSplit(25) <> "0" Then


                                        Genka101 = strSplit(24)
                                        Genka102 = strSplit(25)


                                        gramNoY2 = (Genka101 / Genka102)


                                    Else
                                        gramNoY2 = "-"
                                    End If
                                End If


                                Dim gramNoY3 As String = ""
                                If strSplitA(6) <> "" And strSplit(26) <> "" And strSplit(27) <> "" And strSplit(27) <> "0" Then
                                    Genka111 = strSplit(26)
                                    Genka112 = strSplit(27)
                                    Yobi32PlusFill = Yobi32PlusFill + (Genka111 * strSplitA(6) * GB) / (Genka112 * ShoushuGB)
                                    gramNoY3 = (Genka111 / Genka112)


                                Else
                                    PreY3 = PreY3 + 1
                                    If strSplit(26) <> "" And strSplit(27) <> "" And strSplit(27) <> "0" Then


                                        Genka111 = strSplit(26)
                                        Genka112 = strSplit(27)


                                        gramNoY3 = (Genka111 / Genka112)


                                    Else
                                        gramNoY3 = "-"
                                    End If
                                End If


                                ' A filling row is laid out like the dough rows, with ShoushuGB at
                                ' index 13 before the trailing field.
                                Form1.ListBox9.Items.Add(GB & "," & strSplit(0) & "<>" & strSplit(1) & "<>" & gramNoGenka & "<>" & gramNoGenka2 & "<>" & gramNoCalory & "<>" & gramNoFat & "<>" & gramNoSeni & "<>" & gramNoEN & "<>" & gramNoTP & "<>" & gramNoTK & "<>" & gramNoY1 & "<>" & gramNoY2 & "<>" & gramNoY3 & "<>" & ShoushuGB & "<>" & strSplit(10))


                                ' FillHaigoAll holds the filling grams as entered, not scaled to
                                ' the divided weight.
                                FillHaigoAll = FillHaigoAll + GB
                                If strSplitA(6) <> "" Then

                                    ' This is the filling weight in one piece, used for the piece
                                    ' weight. Example: 20 g of filling per 60 g of dough with a 90
                                    ' g divided weight gives 20 × 90 / 60 = 30 g.
                                    ItemFillHaigoAll = ItemFillHaigoAll + (GB * strSplitA(6)) / ShoushuGB

                                End If
                                PreIngCheck2 = PreIngCheck2 + 1
                                IncaseDelledButSomething2 = IncaseDelledButSomething2 + 1
                                ' The filling search has no Exit Do. Every line with the same code
                                ' and name adds its values again and increments the counters
                                ' again.
                                EntryFound = "atta2"
                            End If
                        Loop


                    End If
                    ' Non-homemade codes get their deleted row here, before the homemade-file
                    ' search, as in the dough stage.
                    If EntryFound = "" And HaigoFields(0).Contains("J") = False Then

                        ' The deleted row carries field 3 at index 13, so the per-piece grams
                        ' below can still be worked out for it.
                        Form1.ListBox9.Items.Add(HaigoFields(2) & "," & HaigoFields(0) & "<>" & HaigoFields(1) & "(削除済)<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>" & HaigoFields(3) & "<>-")
                    End If

                    If My.Computer.FileSystem.FileExists(File6) Then
                        ' File number 42 is opened for every filling entry, whatever the first
                        ' search found. The Finally closes it together with file 4.
                        FileOpen(42, File6, OpenMode.Input)
                        Do Until EOF(42)
                            IngStrBuff = LineInput(42)

                            Dim strSplit() As String
                            strSplit = Split(IngStrBuff, ",")

                            ' A matching homemade filling line needs at least 35 fields, because
                            ' field 34 is read. A shorter line throws to this entry's Catch.
                            If strSplit(0) = HaigoFields(0) AndAlso strSplit(1) = HaigoFields(1) Then


                                Dim Genka11 As Decimal
                                Dim Genka12 As Decimal = 1

                                Dim Genka21 As Decimal
                                Dim Genka22 As Decimal = 1

                                Dim Genka32 As Decimal = 1

                                Dim Genka41 As Decimal
                                Dim Genka42 As Decimal = 1

                                Dim Genka51 As Decimal
                                Dim Genka52 As Decimal = 1

                                Dim Genka61 As Decimal
                                Dim Genka62 As Decimal = 1

                                Dim Genka71 As Decimal
                                Dim Genka72 As Decimal = 1

                                Dim Genka81 As Decimal
                                Dim Genka82 As Decimal = 1

                                Dim Genka91 As Decimal
                                Dim Genka92 As Decimal = 1

                                Dim Genka101 As Decimal
                                Dim Genka102 As Decimal = 1

                                Dim Genka111 As Decimal
                                Dim Genka112 As Decimal = 1

                                Dim Genka122 As Decimal = 1


                                Dim Genka152 As Decimal = 1

                                Dim Genka182 As Decimal = 1

                                Dim Genka202 As Decimal = 1

                                Dim Genka212 As Decimal = 1

                                Dim Genka222 As Decimal = 1

                                Dim Genka242 As Decimal = 1

                                Dim Genka252 As Decimal = 1

                                Dim Genka262 As Decimal = 1


                                Dim GB As Decimal
                                GB = HaigoFields(2)
                                Dim ShoushuGB As Decimal
                                ShoushuGB = HaigoFields(3)


                                Dim gramNoGenka As String = ""
                                ' Homemade fillings read the same fields as homemade dough
                                ' entries: price 10 per amount 11, and second price 34.
                                If strSplitA(6) <> "" And strSplit(10) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then
                                    Genka11 = strSplit(10)
                                    Genka12 = strSplit(11)
                                    ' Example: a homemade filling at 600 per 1500 g, 30 g per 60 g
                                    ' of dough and a 60 g divided weight add 600 × 60 × 30 / (1500
                                    ' × 60) = 12.
                                    Genka2PlusFill = Genka2PlusFill + (Genka11 * strSplitA(6) * GB) / (Genka12 * ShoushuGB)
                                    gramNoGenka = (Genka11 / Genka12)


                                Else
                                    PreGen = PreGen + 1
                                    If strSplit(10) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then


                                        Genka11 = strSplit(10)
                                        Genka12 = strSplit(11)


                                        gramNoGenka = (Genka11 / Genka12)


                                    Else
                                        gramNoGenka = "-"
                                    End If
                                End If

                                Dim gramNoGenka2 As String = ""
                                If strSplitA(6) <> "" And strSplit(34) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then
                                    Genka12 = strSplit(11)
                                    Genka152 = strSplit(34)
                                    Dai2Genka2PlusFill = Dai2Genka2PlusFill + (Genka152 * strSplitA(6) * GB) / (Genka12 * ShoushuGB)
                                    gramNoGenka2 = (Genka152 / Genka12)


                                Else
                                    PreFuka = PreFuka + 1
                                    If strSplit(34) <> "" And strSplit(11) <> "" And strSplit(11) <> "0" Then
                                        Genka12 = strSplit(11)
                                        Genka152 = strSplit(34)

                                        gramNoGenka2 = (Genka152 / Genka12)


                                    Else
                                        gramNoGenka2 = "-"
                                    End If
                                End If

                                Dim gramNoCalory As String = ""
                                If strSplitA(6) <> "" And strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then
                                    Genka21 = strSplit(15)
                                    Genka22 = strSplit(16)
                                    Calory2PlusFill = Calory2PlusFill + (Genka21 * strSplitA(6) * GB) / (Genka22 * ShoushuGB)

                                    gramNoCalory = (Genka21 / Genka22)


                                Else
                                    PreCalory = PreCalory + 1
                                    If strSplit(15) <> "" And strSplit(16) <> "" And strSplit(16) <> "0" Then


                                        Genka21 = strSplit(15)
                                        Genka22 = strSplit(16)


                                        gramNoCalory = (Genka21 / Genka22)


                                    Else
                                        gramNoCalory = "-"
                                    End If
                                End If

                                Dim gramNoFat As String = ""
                                If strSplitA(6) <> "" And strSplit(17) <> "" And strSplit(18) <> "" And strSplit(18) <> "0" Then
                                    Genka41 = strSplit(17)
                                    Genka42 = strSplit(18)
                                    Fat2PlusFill = Fat2PlusFill + (Genka41 * strSplitA(6) * GB) / (Genka42 * ShoushuGB)
                                    gramNoFat = (Genka41 / Genka42)

                                Else
                                    PreFat = PreFat + 1
                                    If strSplit(17) <> "" And strSplit(18) <> "" And strSplit(18) <> "0" Then

                                        Genka41 = strSplit(17)
                                        Genka42 = strSplit(18)


                                        gramNoFat = (Genka41 / Genka42)


                                    Else
                                        gramNoFat = "-"
                                    End If
                                End If


                                Dim gramNoSeni As String = ""
                                If strSplitA(6) <> "" And strSplit(19) <> "" And strSplit(20) <> "" And strSplit(20) <> "0" Then
                                    Genka51 = strSplit(19)
                                    Genka52 = strSplit(20)
                                    Seni2PlusFill = Seni2PlusFill + (Genka51 * strSplitA(6) * GB) / (Genka52 * ShoushuGB)

                                    gramNoSeni = (Genka51 / Genka52)


                                Else
                                    PreSeni = PreSeni + 1
                                    If strSplit(19) <> "" And strSplit(20) <> "" And strSplit(20) <> "0" Then


                                        Genka51 = strSplit(19)
                                        Genka52 = strSplit(20)


                                        gramNoSeni = (Genka51 / Genka52)


                                    Else
                                        gramNoSeni = "-"
                                    End If
                                End If


                                Dim gramNoEN As String = ""
                                If strSplitA(6) <> "" And strSplit(21) <> "" And strSplit(22) <> "" And strSplit(22) <> "0" Then
                                    Genka61 = strSplit(21)
                                    Genka62 = strSplit(22)
                                    Shio2PlusFill = Shio2PlusFill + (Genka61 * strSplitA(6) * GB) / (Genka62 * ShoushuGB)

                                    gramNoEN = (Genka61 / Genka62)

                                Else
                                    PreEN = PreEN + 1
                                    If strSplit(21) <> "" And strSplit(22) <> "" And strSplit(22) <> "0" Then


                                        Genka61 = strSplit(21)
                                        Genka62 = strSplit(22)


                                        gramNoEN = (Genka61 / Genka62)

                                    Else
                                        gramNoEN = "-"
                                    End If
                                End If

                                Dim gramNoTP As String = ""
                                If strSplitA(6) <> "" And strSplit(23) <> "" And strSplit(24) <> "" And strSplit(24) <> "0" Then
                                    Genka71 = strSplit(23)
                                    Genka72 = strSplit(24)
                                    Tanpaku2PlusFill = Tanpaku2PlusFill + (Genka71 * strSplitA(6) * GB) / (Genka72 * ShoushuGB)

                                    gramNoTP = (Genka71 / Genka72)


                                Else
                                    PreTP = PreTP + 1
                                    If strSplit(23) <> "" And strSplit(24) <> "" And strSplit(24) <> "0" Then


                                        Genka71 = strSplit(23)
                                        Genka72 = strSplit(24)


                                        gramNoTP = (Genka71 / Genka72)


                                    Else
                                        gramNoTP = "-"
                                    End If
                                End If


                                Dim gramNoTK As String = ""
                                If strSplitA(6) <> "" And strSplit(25) <> "" And strSplit(26) <> "" And strSplit(26) <> "0" Then
                                    Genka81 = strSplit(25)
                                    Genka82 = strSplit(26)
                                    Tansui2PlusFill = Tansui2PlusFill + (Genka81 * strSplitA(6) * GB) / (Genka82 * ShoushuGB)
                                    gramNoTK = (Genka81 / Genka82)


                                Else
                                    PreTK = PreTK + 1
                                    If strSplit(25) <> "" And strSplit(26) <> "" And strSplit(26) <> "0" Then


                                        Genka81 = strSplit(25)
                                        Genka82 = strSplit(26)


                                        gramNoTK = (Genka81 / Genka82)


                                    Else
                                        gramNoTK = "-"
                                    End If
                                End If


                                Dim gramNoY1 As String = ""
                                If strSplitA(6) <> "" And strSplit(27) <> "" And strSplit(28) <> "" And strSplit(28) <> "0" Then
                                    Genka91 = strSplit(27)
                                    Genka92 = strSplit(28)
                                    Yobi12PlusFill = Yobi12PlusFill + (Genka91 * strSplitA(6) * GB) / (Genka92 * ShoushuGB)

                                    gramNoY1 = (Genka91 / Genka92)


                                Else
                                    PreY1 = PreY1 + 1
                                    If strSplit(27) <> "" And strSplit(28) <> "" And strSplit(28) <> "0" Then


                                        Genka91 = strSplit(27)
                                        Genka92 = strSplit(28)


                                        gramNoY1 = (Genka91 / Genka92)


                                    Else
                                        gramNoY1 = "-"
                                    End If
                                End If


                                Dim gramNoY2 As String = ""
                                If strSplitA(6) <> "" And strSplit(29) <> "" And strSplit(30) <> "" And strSplit(30) <> "0" Then
                                    Genka101 = strSplit(29)
                                    Genka102 = strSplit(30)
                                    Yobi22PlusFill = Yobi22PlusFill + (Genka101 * strSplitA(6) * GB) / (Genka102 * ShoushuGB)

                                    gramNoY2 = (Genka101 / Genka102)


                                Else
                                    PreY2 = PreY2 + 1
                                    If strSplit(29) <> "" And strSplit(30) <> "" And strSplit(30) <> "0" Then


                                        Genka101 = strSplit(29)
                                        Genka102 = strSplit(30)


                                        gramNoY2 = (Genka101 / Genka102)


                                    Else
                                        gramNoY2 = "-"
                                    End If
                                End If


                                Dim gramNoY3 As String = ""

                                If strSplitA(6) <> "" And strSplit(31) <> "" And strSplit(32) <> "" And strSplit(32) <> "0" Then
                                    Genka111 = strSplit(31)
                                    Genka112 = strSplit(32)
                                    Yobi32PlusFill = Yobi32PlusFill + (Genka111 * strSplitA(6) * GB) / (Genka112 * ShoushuGB)
                                    gramNoY3 = (Genka111 / Genka112)


                                Else
                                    gramNoY3 = "-"
                                    If strSplit(31) <> "" And strSplit(32) <> "" And strSplit(32) <> "0" Then


                                        Genka111 = strSplit(31)
                                        Genka112 = strSplit(32)


                                        gramNoY3 = (Genka111 / Genka112)


                                    Else
                                        PreY3 = PreY3 + 1
                                    End If
                                End If


                                ' Homemade filling rows get JikaGenName in brackets after the
                                ' name.
                                Form1.ListBox9.Items.Add(GB & "," & strSplit(0) & "<>" & strSplit(1) & "[" & JikaGenName & "]<>" & gramNoGenka & "<>" & gramNoGenka2 & "<>" & gramNoCalory & "<>" & gramNoFat & "<>" & gramNoSeni & "<>" & gramNoEN & "<>" & gramNoTP & "<>" & gramNoTK & "<>" & gramNoY1 & "<>" & gramNoY2 & "<>" & gramNoY3 & "<>" & ShoushuGB & "<>" & strSplit(6))


                                FillHaigoAll = FillHaigoAll + GB
                                If strSplitA(6) <> "" Then

                                    ' Example: 30 g of homemade filling per 60 g of dough with a
                                    ' 60 g divided weight adds 30 × 60 / 60 = 30 g to the piece.
                                    ItemFillHaigoAll = ItemFillHaigoAll + (GB * strSplitA(6)) / ShoushuGB

                                End If
                                PreIngCheck2 = PreIngCheck2 + 1
                                IncaseDelledButSomething2 = IncaseDelledButSomething2 + 1
                                EntryFound = "atta2"
                            End If
                        Loop

                    End If


                    ' A filling entry found in neither file still adds its stated grams to
                    ' FillHaigoAll and to the piece weight. The weight shown therefore stays that
                    ' of the recipe as entered.
                    If EntryFound = "" Then
                        ' The stated grams are converted to a number as they are added.
                        ' Non-numeric grams throw to this entry's Catch.
                        FillHaigoAll = FillHaigoAll + HaigoFields(2)

                        If strSplitA(6) <> "" Then
                            ' Field 3 of the filling entry is the divisor here. Zero or an empty
                            ' value throws, the Catch of this Try shows the message, and the whole
                            ' calculation stops.
                            ItemFillHaigoAll = ItemFillHaigoAll + (HaigoFields(2) * strSplitA(6)) / HaigoFields(3)
                        End If
                    End If
                    If EntryFound = "" And HaigoFields(0).Contains("J") = True Then

                        ' As with other deleted filling rows, field 3 sits at index 13 so that the
                        ' per-piece grams can be worked out.
                        Form1.ListBox9.Items.Add(HaigoFields(2) & "," & HaigoFields(0) & "<>" & HaigoFields(1) & "[" & JikaGenName & "](削除済)<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>" & HaigoFields(3) & "<>-")


                    End If

                    ' PreIngCheck2 has to be read here, before the homemade sub-entry loop below
                    ' resets it to 0 and reuses it for its own lookups. Moving this check below
                    ' that loop would test the sub-entry count instead of this filling's match
                    ' count.
                    If PreIngCheck2 = 0 Then
                        ' IngCheck is shared with the dough loop, but the per-1000 g and
                        ' per-portion dough results are already built by now. A filling that was
                        ' not found therefore only blocks the per-piece results further down.
                        IngCheck = IngCheck + 1
                        If List2.Contains(HaigoFields(0)) = False Then
                            ' List2 holds each missing filling code once, and that marks the
                            ' filling's Haigo2Show row yellow.
                            List2.Add(HaigoFields(0))
                        End If


                    End If

                    Dim JikaWord As String
                    If HaigoFields(0).Contains("J") Then
                        JikaWord = JikaAddWord
                    Else
                        JikaWord = ""
                    End If
                    Dim SubRows As String = ""
                    Dim SubTable As String = ""
                    ' The filling's sub-entry table is built as for dough entries, but it uses the
                    ' filling grams as stated and always uses "g" as the unit.
                    If HaigoFields(0).Contains("J") Then
                        Try
                            SubRows = ""
                            SubTable = ""

                            For Each strFuka As String In strFukaList

                                Dim JikaLineFields() As String = Split(strFuka, ",")
                                If HaigoFields(0) = JikaLineFields(0) Then
                                    Dim SubEntries() As String = Split(JikaLineFields(5), "<>")
                                    Dim SubGramsTotal As Decimal = Nothing
                                    For Each SubEntry As String In SubEntries
                                        Dim SubEntryFields() As String = Split(SubEntry, "#")
                                        SubGramsTotal = SubGramsTotal + SubEntryFields(2)
                                    Next

                                    '自家製具材の表示
                                    For Each SubEntry As String In SubEntries
                                        Dim SubTaxRateNote As String = ""
                                        PreIngCheck2 = 0

                                        Dim SubFields() As String
                                        SubFields = Split(SubEntry, "#")

                                        If My.Computer.FileSystem.FileExists(File) Then
                                            For Each genLine As String In strGenList

                                                If genLine = "" Then
                                                    Exit For
                                                End If
                                                Dim StrOutputList() As String
                                                StrOutputList = Split(genLine, ",")


                                                If StrOutputList(30) = "" Then
                                                    StrOutputList(30) = "0.08"
                                                End If

                                                If StrOutputList(0) = SubFields(0) And StrOutputList(1) = SubFields(1) Then

                                                    PreIngCheck2 = PreIngCheck2 + 1
                                                    SubTaxRateNote = " <small>(税率" & StrOutputList(30) * 100 & "%)</small>"
                                                End If
                                            Next

                                        End If

                                        If PreIngCheck2 = 0 Then
                                            IngCheck2 = IngCheck2 + 1

                                            If List3.Contains(SubFields(0)) = False Then
                                                List3.Add(SubFields(0))
                                            End If


                                        End If
                                        If SubFields(3) <> "" Then
                                            SubRows = SubRows & "<TR><TD colspan=2 style='border:dashed 1px #CCC;'><B>[" & SubFields(3) & "]</B></TD></TR>"
                                        End If
                                        Dim SubJikaWord As String
                                        If SubFields(0).Contains("J") Then
                                            SubJikaWord = JikaAddWord
                                        Else
                                            SubJikaWord = ""
                                        End If

                                        Dim SubGrams As Decimal = Nothing
                                        ' Example: sub-entries of 400 g and 100 g with a 20 g
                                        ' filling give 20 × 400 / 500 = 16 g and 4 g. These are
                                        ' grams per the dough weight in field 3, not per piece.
                                        SubGrams = SubFields(2) * HaigoFields(2) / SubGramsTotal
                                        SubGrams = Math.Round(SubGrams, 2, MidpointRounding.AwayFromZero)
                                        SubGrams = Double.Parse(SubGrams)
                                        SubGrams = Decimal.Parse(SubGrams)
                                        Dim SubRowMarked As String = "no"

                                        For Each listFukaHError As String In List3
                                            If listFukaHError = SubFields(0) Then
                                                ' Sub-ingredient rows under a filling always use "g"
                                                ' as the unit.
                                                SubRows = SubRows & "<TR bgcolor=yellow><TD width=50% style='border:dashed 1px #CCC;'>" & SubFields(1) & SubJikaWord & SubTaxRateNote & "</TD><TD style='border:dashed 1px #CCC;'>" & SubGrams & "g</TD></TR>"
                                                SubRowMarked = "yes"
                                            End If
                                        Next
                                        If SubRowMarked = "no" Then
                                            SubRows = SubRows & "<TR><TD width=50% style='border:dashed 1px #CCC;'>" & SubFields(1) & SubJikaWord & SubTaxRateNote & "</TD><TD style='border:dashed 1px #CCC;'>" & SubGrams & "g</TD></TR>"
                                        End If
                                    Next
                                    SubTable = "<TABLE width=95% cellpadding=3 cellspacing=0 style='border:dashed 1px #CCC;margin-top:4px;margin-left:4%;'><TBODY>" & SubRows & "</TBODY></TABLE>"
                                End If

                            Next


                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        Finally
                            FileClose(15)
                        End Try
                    End If
                    Dim TaxRateNote As String = ""

                    ' The filling's tax label is looked up by code alone, and the last matching
                    ' line wins, as for dough.
                    For Each strFukaList2 As String In strGenList
                        Dim strSplitFZ() As String
                        strSplitFZ = Split(strFukaList2, ",")
                        If strSplitFZ(0) = HaigoFields(0) Then
                            If strSplitFZ(30) = "" Then
                                strSplitFZ(30) = "0.08"
                            End If

                            TaxRateNote = " <small>(税率" & strSplitFZ(30) * 100 & "%)</small>"
                        End If
                    Next
                    ' FillRowMarked keeps each filling to one row, either yellow or plain.
                    Dim FillRowMarked As String = "no"
                    For Each listHError2 As String In List2

                        If listHError2 = HaigoFields(0) Then

                            ' A filling amount is shown as grams of filling per grams of dough,
                            ' for example 20g/生地60g.
                            Haigo2Show = Haigo2Show & "<TR bgcolor=yellow><TD width=50%>" & HaigoFields(1) & JikaWord & TaxRateNote & "<br>" & SubTable & "</TD><TD valign=top>" & HaigoFields(2) & "g/生地" & HaigoFields(3) & "g</TD></TR>"
                            FillRowMarked = "yes"
                        End If

                    Next
                    If FillRowMarked = "no" Then

                        Haigo2Show = Haigo2Show & "<TR><TD width=50%>" & HaigoFields(1) & JikaWord & TaxRateNote & "<br>" & SubTable & "</TD><TD valign=top>" & HaigoFields(2) & "g/生地" & HaigoFields(3) & "g</TD></TR>"

                    End If

                Catch ex As Exception
                    ' A failure in any step of this filling entry shows its message and ends the
                    ' method, after files 4 and 42 are closed. An example is a zero dough weight
                    ' in field 3.
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    FileClose(4)
                    FileClose(42)
                End Try

            Next

            ' The filling rows are sorted by grams, largest first, in the same way as the dough
            ' rows.
            Dim myList3 As ArrayList = New ArrayList()
            Dim myList4 As ArrayList = New ArrayList()
            For Each itemx As String In Form1.ListBox9.Items
                Dim RowParts() As String = Split(itemx, ",")
                Dim FillRowGrams As Double = RowParts(0)
                myList4.Add(FillRowGrams)
                myList3.Add(RowParts(1))
            Next


            Dim array2 As Object()() = New Object(1)() {}


            array2(0) = myList3.ToArray()
            array2(1) = myList4.ToArray()

            Dim reverserClass2 As IComparer = New myReverser
            Array.Sort(array2(1), array2(0), reverserClass2)
            Array.Sort(array2(1), array2(1), reverserClass2)


            For j As Integer = 0 To array2(0).Length - 1 Step 1

                ' FillRowFields(13) is ShoushuGB for found rows and field 3 for deleted rows, so
                ' every row can be scaled to one piece.
                Dim FillRowFields() As String = Split(array2(0)(j), "<>")
                Dim FillPortionGrams As String
                If strSplitA(6) <> "" And strSplitA(6) <> "0" Then

                    ' FillRowFields(13) is the dough weight the filling is stated for. Example: 20 g
                    ' per 60 g of dough with a 90 g divided weight gives 20 × 90 / 60 = 30 g per
                    ' piece.
                    FillPortionGrams = array2(1)(j) * (strSplitA(6) / FillRowFields(13))
                Else
                    FillPortionGrams = "分割重量なし"
                End If


                Dim strSplitC() As String
                strSplitC = Split(array2(0)(j), "<>")
                ' A ListBox10 row leaves out index 13 and puts the per-piece grams before the
                ' trailing field, the same layout as ListBox8.
                Form1.ListBox10.Items.Add(array2(1)(j) & "," & strSplitC(0) & "," & strSplitC(1) & "," & strSplitC(2) & "," & strSplitC(3) & "," & strSplitC(4) & "," & strSplitC(5) & "," & strSplitC(6) & "," & strSplitC(7) & "," & strSplitC(8) & "," & strSplitC(9) & "," & strSplitC(10) & "," & strSplitC(11) & "," & strSplitC(12) & "," & FillPortionGrams & "," & strSplitC(14))

            Next j

            ' This runs only when some filling weight was added; the filling weight then joins the
            ' divided weight.
            If ItemFillHaigoAll <> "0" Then

                If strSplitA(16) = "" Then

                    strSplitA(16) = 100

                End If

                ' The filling weight is rounded to 2 places before it is added to the piece
                ' weight.
                ItemFillHaigoAll = Math.Round(ItemFillHaigoAll, 2, MidpointRounding.AwayFromZero)

                ' Example: 29.999 g of scaled filling is rounded to 30 before it joins a 60 g
                ' divided weight, giving 90 g.
                TotalJuryo = TotalJuryo + ItemFillHaigoAll

            End If
            ' Example: a 60 g divided weight plus 30 g of filling with field 16 = 90 gives 90 × 90
            ' / 100 = 81 g. With field 16 = 100 the weight is unchanged.
            TotalJuryo = TotalJuryo * (strSplitA(16) / 100)
            ' ItemJuryoEveryWhere now holds the final piece weight, including the fillings and the
            ' field 16 percentage.
            ItemJuryoEveryWhere = TotalJuryo
            If strSplitA(6) <> "" And strSplitA(6) <> "0" Then


                ' PreGen still includes the dough lines counted earlier. A dough line without a
                ' price therefore blocks the piece cost as well as the dough cost.
                If PreGen = 0 And IngCheck = 0 Then
                    ' The piece cost is the per-portion dough cost plus every filling's scaled
                    ' cost, rounded and trimmed like the other shown values.
                    ShowGenka22 = Math.Round(Genka2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowGenka22 = Double.Parse(ShowGenka22)
                    ShowGenka22 = Decimal.Parse(ShowGenka22)
                    ' With a zero dough total, the per-piece figure comes from fillings only, and
                    ' the label says so instead of giving the weight.
                    If HaigoAll <> 0 Then
                        ' Example text: 46円 (税抜き)/1個(重量90g) for 6 yen of dough and 40 yen of
                        ' filling in a 90 g piece.
                        StShowGenka22 = ShowGenka22 & "円" & TaxNote & "/1個(重量" & TotalJuryo & "g)"

                    Else

                        ' This covers fillings with an empty field 5 or dough amounts that add up
                        ' to zero. The piece total then comes only from the fillings.
                        StShowGenka22 = ShowGenka22 & "円" & TaxNote & "/1個(フィリング等のみの数字です)"
                    End If

                    ' If the selling price in field 11 is empty or "0", the cost ratio cannot be
                    ' computed.
                    If strSplitA(11) <> "" And strSplitA(11) <> "0" Then

                        ' Example: 40 yen per piece with a price of 200 gives 40 / 200 × 100 =
                        ' 20%.
                        GenkaRitsu = Genka2PlusFill / strSplitA(11) * 100
                        ' The ratio uses the unrounded Genka2PlusFill, so it can differ slightly
                        ' from a ratio worked out from the shown cost.
                        ShowGenkaRitsu = Math.Round(GenkaRitsu, 2, MidpointRounding.AwayFromZero)
                        ShowGenkaRitsu = Double.Parse(ShowGenkaRitsu)
                        ShowGenkaRitsu = Decimal.Parse(ShowGenkaRitsu)
                        If HaigoAll <> 0 Then
                            StShowGenkaRitsu = ShowGenkaRitsu & "%" & TaxNote & "/1個(重量" & TotalJuryo & "g)"
                        Else
                            StShowGenkaRitsu = ShowGenkaRitsu & "%" & TaxNote & "/1個(フィリング等のみの数字です)"
                        End If

                    Else

                        StShowGenkaRitsu = "計算不可(<span title='販売価格が入力されていないので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If
                Else
                    ' A single filling line missing its price, or a missing filling, blocks both
                    ' the piece cost and its ratio, even when the dough cost was computed.
                    StShowGenka22 = "計算不可(<span title='価格が未入力または削除された原材料があるるので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowGenkaRitsu = "計算不可(<span title='価格が未入力または削除された原材料があるので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"


                End If

                ' The second-basis piece cost is blocked by PreFuka and IngCheck only.
                If PreFuka = 0 And IngCheck = 0 Then
                    ShowDai2Genka22 = Math.Round(Dai2Genka2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowDai2Genka22 = Double.Parse(ShowDai2Genka22)
                    ShowDai2Genka22 = Decimal.Parse(ShowDai2Genka22)
                    If HaigoAll <> 0 Then
                        StShowDai2Genka22 = ShowDai2Genka22 & "円" & OtherTaxNote & "/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowDai2Genka22 = ShowDai2Genka22 & "円" & OtherTaxNote & "/1個(フィリング等のみの数字です)"

                    End If


                    If strSplitA(11) <> "" And strSplitA(11) <> "0" Then


                        ' The second-basis ratio divides by the same selling price in field 11 as
                        ' the first ratio.
                        Dai2GenkaRitsu = Dai2Genka2PlusFill / strSplitA(11) * 100
                        ShowDai2GenkaRitsu = Math.Round(Dai2GenkaRitsu, 2, MidpointRounding.AwayFromZero)


                        ShowDai2GenkaRitsu = Double.Parse(ShowDai2GenkaRitsu)
                        ShowDai2GenkaRitsu = Decimal.Parse(ShowDai2GenkaRitsu)

                        If HaigoAll <> 0 Then

                            StShowDai2GenkaRitsu = ShowDai2GenkaRitsu & "%" & OtherTaxNote & "/1個(重量" & TotalJuryo & "g)"
                        Else

                            StShowDai2GenkaRitsu = ShowDai2GenkaRitsu & "%" & OtherTaxNote & "/1個(フィリング等のみの数字です)"
                        End If
                    Else

                        StShowDai2GenkaRitsu = "計算不可(<span title='販売価格が入力されていないので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If


                Else

                    StShowDai2Genka22 = "計算不可(<span title='価格が未入力または削除された原材料があるるので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowDai2GenkaRitsu = "計算不可(<span title='価格が未入力または削除された原材料があるので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If

                ' Each per-piece figure below is blocked by its own Pre counter, which includes
                ' filling lines, and by IngCheck.
                If PreCalory = 0 And IngCheck = 0 Then
                    ' Example: 120 kcal per portion plus 24 kcal from fillings gives 144kcal/1個.
                    ShowCalory22 = Math.Round(Calory2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowCalory22 = Double.Parse(ShowCalory22)
                    ShowCalory22 = Decimal.Parse(ShowCalory22)
                    If HaigoAll <> 0 Then

                        StShowCalory22 = ShowCalory22 & "kcal/1個(重量" & TotalJuryo & "g)"
                    Else
                        StShowCalory22 = ShowCalory22 & "kcal/1個(フィリング等のみの数字です)"
                    End If

                Else
                    StShowCalory22 = "計算不可(<span title='熱量が未入力または削除された原材料があるので、商品熱量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreFat = 0 And IngCheck = 0 Then


                    ShowFat22 = Math.Round(Fat2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowFat22 = Double.Parse(ShowFat22)
                    ShowFat22 = Decimal.Parse(ShowFat22)
                    If HaigoAll <> 0 Then
                        StShowFat22 = ShowFat22 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowFat22 = ShowFat22 & "g/1個(フィリング等のみの数字です)"

                    End If
                Else
                    StShowFat22 = "計算不可(<span title='脂質が未入力または削除された原材料があるので、商品脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreSeni = 0 And IngCheck = 0 Then
                    ShowSeni22 = Math.Round(Seni2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowSeni22 = Double.Parse(ShowSeni22)
                    ShowSeni22 = Decimal.Parse(ShowSeni22)
                    If HaigoAll <> 0 Then
                        StShowSeni22 = ShowSeni22 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowSeni22 = ShowSeni22 & "g/1個(フィリング等のみの数字です)"
                    End If
                Else
                    StShowSeni22 = "計算不可(<span title='食物繊維総量が未入力または削除された原材料があるので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreEN = 0 And IngCheck = 0 Then
                    ShowShio22 = Math.Round(Shio2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowShio22 = Double.Parse(ShowShio22)
                    ShowShio22 = Decimal.Parse(ShowShio22)
                    If HaigoAll <> 0 Then
                        StShowShio22 = ShowShio22 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowShio22 = ShowShio22 & "g/1個(フィリング等のみの数字です)"
                    End If

                Else
                    StShowShio22 = "計算不可(<span title='食塩相当量が未入力または削除された原材料があるので、商品食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreTP = 0 And IngCheck = 0 Then

                    ShowTanpaku22 = Math.Round(Tanpaku2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowTanpaku22 = Double.Parse(ShowTanpaku22)
                    ShowTanpaku22 = Decimal.Parse(ShowTanpaku22)
                    If HaigoAll <> 0 Then
                        StShowTanpaku22 = ShowTanpaku22 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowTanpaku22 = ShowTanpaku22 & "g/1個(フィリング等のみの数字です)"

                    End If
                Else
                    StShowTanpaku22 = "計算不可(<span title='蛋白質量が未入力または削除された原材料があるので、商品の蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If

                If PreTK = 0 And IngCheck = 0 Then

                    ShowTansui22 = Math.Round(Tansui2PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowTansui22 = Double.Parse(ShowTansui22)
                    ShowTansui22 = Decimal.Parse(ShowTansui22)
                    If HaigoAll <> 0 Then
                        StShowTansui22 = ShowTansui22 & "g/1個(重量" & TotalJuryo & "g)"


                    Else
                        StShowTansui22 = ShowTansui22 & "g/1個(フィリング等のみの数字です)"
                    End If
                Else
                    StShowTansui22 = "計算不可(<span title='炭水化物量が未入力または削除された原材料があるので、商品の炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreY1 = 0 And IngCheck = 0 Then
                    ShowYobi122 = Math.Round(Yobi12PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowYobi122 = Double.Parse(ShowYobi122)
                    ShowYobi122 = Decimal.Parse(ShowYobi122)
                    If HaigoAll <> 0 Then
                        StShowYobi122 = ShowYobi122 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowYobi122 = ShowYobi122 & "g/1個(フィリング等のみの数字です)"


                    End If

                Else
                    StShowYobi122 = "計算不可(<span title='予備項目1の量が未入力または削除された原材料があるので、商品の予備項目1の量が計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                End If

                If PreY2 = 0 And IngCheck = 0 Then
                    ShowYobi222 = Math.Round(Yobi22PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowYobi222 = Double.Parse(ShowYobi222)
                    ShowYobi222 = Decimal.Parse(ShowYobi222)
                    If HaigoAll <> 0 Then
                        StShowYobi222 = ShowYobi222 & "g/1個(重量" & TotalJuryo & "g)"

                    Else
                        StShowYobi222 = ShowYobi222 & "g/1個(フィリング等のみの数字です)"
                    End If

                Else
                    StShowYobi222 = "計算不可(<span title='予備項目2の量が未入力または削除された原材料があるので、商品の予備項目2の量が計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If


                If PreY3 = 0 And IngCheck = 0 Then

                    ShowYobi322 = Math.Round(Yobi32PlusFill, 2, MidpointRounding.AwayFromZero)
                    ShowYobi322 = Double.Parse(ShowYobi322)
                    ShowYobi322 = Decimal.Parse(ShowYobi322)
                    If HaigoAll <> 0 Then
                        StShowYobi322 = ShowYobi322 & "g/1個(重量" & TotalJuryo & "g)"


                    Else
                        StShowYobi322 = ShowYobi322 & "g/1個(フィリング等のみの数字です)"
                    End If

                Else
                    StShowYobi322 = "計算不可(<span title='予備項目3の量が未入力または削除された原材料があるので、商品の予備項目3の量が計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If

            Else


                ' Without a divided weight no piece figure is computed. The filling rows in
                ' ListBox9 and ListBox10 and Haigo2Show are still built above.
                StShowGenka22 = "計算不可(<span title='商品の原価を計算するには、分割重量を入力する必要があります'  style='cursor: help;color:blue;'>ヘルプ</span>))"
                StShowDai2Genka22 = "計算不可(<span title='商品の原価を計算するには、分割重量を入力する必要があります'  style='cursor: help;color:blue;'>ヘルプ</span>))"
                StShowCalory22 = "計算不可(<span title='商品のエネルギーを計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowFat22 = "計算不可(<span title='商品の脂質を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowSeni22 = "計算不可(<span title='商品の食物繊維総量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowShio22 = "計算不可(<span title='商品の食塩相当量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTanpaku22 = "計算不可(<span title='商品の蛋白質量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTansui22 = "計算不可(<span title='商品の炭水化物量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi122 = "計算不可(<span title='商品の予備項目1の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi222 = "計算不可(<span title='商品の予備項目2の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi322 = "計算不可(<span title='商品の予備項目3の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowGenkaRitsu = "計算不可(<span title='商品の原価率を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowDai2GenkaRitsu = "計算不可(<span title='商品の原価率を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

            End If


        Else

            ''フィル除外ここから

            TotalJuryo = TotalJuryo * (strSplitA(16) / 100)
            ' With no fillings, the piece weight is the divided weight times field 16 as a
            ' percentage. Example: 60 g at 90 gives 54 g.
            ItemJuryoEveryWhere = TotalJuryo

            ' Field 6 empty or "0" sends every piece figure to the divided-weight texts, whatever
            ' else is missing.
            If strSplitA(6) <> "" And strSplitA(6) <> "0" Then

                ' A zero dough total with nothing missing gives the zero-total texts. If entries
                ' are missing, the deleted-entry texts are used instead.
                If HaigoAll <> Nothing Then


                    If PreGen = 0 And IngCheck = 0 Then
                        ' Without fillings, the per-piece figures reuse the rounded per-portion
                        ' values, labelled with TotalJuryo.
                        StShowGenka22 = ShowGenka2 & "円" & TaxNote & "/1個(重量" & TotalJuryo & "g)"
                        ' ShowGenka22 copies the rounded per-portion cost, because without
                        ' fillings a piece is one portion.
                        ShowGenka22 = ShowGenka2
                        If strSplitA(11) <> "" And strSplitA(11) <> "0" Then

                            ' The ratio uses the unrounded Genka2, not the shown ShowGenka2.
                            GenkaRitsu = Genka2 / strSplitA(11) * 100
                            ShowGenkaRitsu = Math.Round(GenkaRitsu, 2, MidpointRounding.AwayFromZero)
                            ShowGenkaRitsu = Double.Parse(ShowGenkaRitsu)
                            ShowGenkaRitsu = Decimal.Parse(ShowGenkaRitsu)

                            ' Example: 6 yen per piece with a selling price of 120 gives 6 / 120 ×
                            ' 100 = 5%.
                            StShowGenkaRitsu = ShowGenkaRitsu & "%" & TaxNote & "/1個(重量" & TotalJuryo & "g)"

                        Else

                            StShowGenkaRitsu = "計算不可(<span title='販売価格が未入力なので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                        End If

                    Else
                        StShowGenka22 = "計算不可(<span title='価格が未入力か削除された原材料があるので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                        StShowGenkaRitsu = "計算不可(<span title='価格が未入力か削除された原材料があるので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"


                    End If


                    If PreFuka = 0 And IngCheck = 0 Then
                        StShowDai2Genka22 = ShowDai2Genka2 & "円" & OtherTaxNote & "/1個(重量" & TotalJuryo & "g)"
                        ShowDai2Genka22 = ShowDai2Genka2

                        If strSplitA(11) <> "" And strSplitA(11) <> "0" Then


                            ' The second-basis ratio likewise uses the unrounded Dai2Genka2 rather
                            ' than its display value.
                            Dai2GenkaRitsu = Dai2Genka2 / strSplitA(11) * 100
                            ShowDai2GenkaRitsu = Math.Round(Dai2GenkaRitsu, 2, MidpointRounding.AwayFromZero)
                            ShowDai2GenkaRitsu = Double.Parse(ShowDai2GenkaRitsu)
                            ShowDai2GenkaRitsu = Decimal.Parse(ShowDai2GenkaRitsu)


                            StShowDai2GenkaRitsu = ShowDai2GenkaRitsu & "%" & OtherTaxNote & "/1個(重量" & TotalJuryo & "g)"

                        Else

                            StShowDai2GenkaRitsu = "計算不可(<span title='販売価格が未入力なので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                        End If
                    Else

                        StShowDai2Genka22 = "計算不可(<span title='価格が未入力か削除された原材料があるので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                        StShowDai2GenkaRitsu = "計算不可(<span title='価格が未入力か削除された原材料があるので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"


                    End If

                    If PreCalory = 0 And IngCheck = 0 Then
                        ' Energy and the nutrients have no ratio. Each one carries its rounded
                        ' per-portion value over and labels it with the piece weight.
                        StShowCalory22 = ShowCalory2 & "kcal/1個(重量" & TotalJuryo & "g)"
                        ShowCalory22 = ShowCalory2

                    Else
                        StShowCalory22 = "計算不可(<span title='エネルギーが未入力か削除された原材料があるので、商品エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If


                    If PreFat = 0 And IngCheck = 0 Then


                        StShowFat22 = ShowFat2 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowFat22 = ShowFat2


                    Else
                        StShowFat22 = "計算不可(<span title='脂質が未入力か削除された原材料があるので、商品脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If


                    If PreSeni = 0 And IngCheck = 0 Then
                        StShowSeni22 = ShowSeni2 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowSeni22 = ShowSeni2

                    Else
                        StShowSeni22 = "計算不可(<span title='食物繊維総量が未入力か削除された原材料があるので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If


                    If PreEN = 0 And IngCheck = 0 Then
                        StShowShio22 = ShowShio2 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowShio22 = ShowShio2

                    Else
                        StShowShio22 = "計算不可(<span title='食塩相当量が未入力か削除された原材料があるので、商品食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If


                    If PreTP = 0 And IngCheck = 0 Then

                        StShowTanpaku22 = ShowTanpaku2 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowTanpaku22 = ShowTanpaku2


                    Else
                        StShowTanpaku22 = "計算不可(<span title='蛋白質量が未入力か削除された原材料があるので、商品蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If

                    If PreTK = 0 And IngCheck = 0 Then

                        StShowTansui22 = ShowTansui2 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowTansui22 = ShowTansui2


                    Else
                        StShowTansui22 = "計算不可(<span title='炭水化物量が未入力か削除された原材料があるので、商品炭水化物量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If


                    If PreY1 = 0 And IngCheck = 0 Then
                        StShowYobi122 = ShowYobi12 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowYobi122 = ShowYobi12
                    Else
                        StShowYobi122 = "計算不可(<span title='予備項目1の量が未入力か削除された原材料があるので、予備項目1の量が計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If

                    If PreY2 = 0 And IngCheck = 0 Then
                        StShowYobi222 = ShowYobi22 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowYobi222 = ShowYobi22
                    Else
                        StShowYobi222 = "計算不可(<span title='予備項目2の量が未入力か削除された原材料があるので、予備項目2の量が計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                    End If


                    If PreY3 = 0 And IngCheck = 0 Then

                        StShowYobi322 = ShowYobi32 & "g/1個(重量" & TotalJuryo & "g)"
                        ShowYobi322 = ShowYobi32

                    Else
                        StShowYobi322 = "計算不可(<span title='予備項目3の量が未入力か削除された原材料があるので、予備項目3の量が計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    End If

                ElseIf IngCheck = 0 Then


                    ' These texts cover a dough total of zero with nothing missing and no
                    ' fillings, so there is no weight to report.
                    StShowGenka22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowDai2Genka22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowCalory22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowFat22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowSeni22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowShio22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食塩相当量を計算できません"
                    StShowTanpaku22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品蛋白質量を計算できません"
                    StShowTansui22 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品炭水化物量を計算できません"
                    StShowYobi122 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品の予備項目1の量を計算できません"
                    StShowYobi222 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品の予備項目2の量を計算できません"
                    StShowYobi322 = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品の予備項目3の量を計算できません"
                    StShowGenkaRitsu = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowDai2GenkaRitsu = "計算不可(<span title='生地とフィリング等の原材料の配合量がすべて0か、生地とフィリング等の原材料の配合が一つも入力されていないので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

                Else

                    ' This branch is reached when HaigoAll is zero and some dough entry is
                    ' missing, so the texts give deleted entries as the cause.
                    StShowGenka22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowDai2Genka22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品原価を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowCalory22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品エネルギーを計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowFat22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品脂質を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowSeni22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品食物繊維総量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowShio22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品食塩相当量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowTanpaku22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品蛋白質量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowTansui22 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品炭水化物量を計算できません'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowYobi122 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品の予備項目1の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowYobi222 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品の予備項目2の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowYobi322 = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品の予備項目3の量を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowGenkaRitsu = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                    StShowDai2GenkaRitsu = "計算不可(<span title='生地とフィリング等の原材料のいずれか、また両方のうちのいくつかが削除されているので、商品原価率を計算できません。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                End If
            Else

                ' These are the same divided-weight texts as in the filling branch, here for
                ' recipes without fillings.
                StShowGenka22 = "計算不可(<span title='商品の原価を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowDai2Genka22 = "計算不可(<span title='商品の原価を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowCalory22 = "計算不可(<span title='商品のエネルギーを計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowFat22 = "計算不可(<span title='商品の脂質を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowSeni22 = "計算不可(<span title='商品の食物繊維総量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowShio22 = "計算不可(<span title='商品の食塩相当量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTanpaku22 = "計算不可(<span title='商品の蛋白質量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowTansui22 = "計算不可(<span title='商品の炭水化物量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi122 = "計算不可(<span title='商品の予備項目1の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi222 = "計算不可(<span title='商品の予備項目2の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowYobi322 = "計算不可(<span title='商品の予備項目3の量を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowGenkaRitsu = "計算不可(<span title='商品の原価率を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"
                StShowDai2GenkaRitsu = "計算不可(<span title='商品の原価率を計算するには、分割重量を入力する必要があります。'  style='cursor: help;color:blue;'>ヘルプ</span>)"

            End If

        End If

        Catch ex As Exception
            ' Any exception not caught further in shows its message here. The globals keep
            ' whatever was set after the reset at the top.
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Module
