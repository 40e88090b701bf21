' Totals cost and nutrient values for a recipe given as text, lists each ingredient row on Form1,
' and leaves rounded per-1000 results in module-level fields. The recipe string is split into
' entries of the form code#code#weight. For each entry, the file named by File is scanned for
' lines whose first two comma fields match the entry. Each usable value/unit column pair on a
' matching line adds value × weight ÷ unit to a shared accumulator. The rows go to ListBox7, are
' then sorted by weight with myReverser and copied to ListBox8 with a weight scaled to a 1000
' total. Each accumulator becomes a result only when every entry was found and that quantity had
' no unusable line.
Option Strict Off

Partial Module Module1
    Public Sub JikaGenKeisan(
                     ByVal JikaGenHaigo As String,
                     ByVal ShiagariJuryoHi As Decimal)
        ' Counts recipe entries that matched no file line; any nonzero value leaves every result
        ' blank at the end.
        Dim NoListCount As Integer = 0
        ' Each NoRiyouCount tallies matched lines whose value or unit column for one quantity was
        ' unusable; a nonzero count blanks only that quantity's result.
        Dim NoRiyouCount As Integer = 0
        Dim NoRiyouCount2 As Integer = 0
        Dim NoRiyouCount3 As Integer = 0
        Dim NoRiyouCount4 As Integer = 0
        Dim NoRiyouCount5 As Integer = 0
        Dim NoRiyouCount6 As Integer = 0
        Dim NoRiyouCount7 As Integer = 0
        Dim NoRiyouCount8 As Integer = 0
        Dim NoRiyouCount10 As Integer = 0
        Dim NoRiyouCount11 As Integer = 0
        Dim NoRiyouCount12 As Integer = 0
        '-------------------------------------------------------------
        StShowGenka1 = ""
        ' Results are cleared before any work, so both exits below leave them blank: the Catch, or
        ' a nonzero NoListCount.
        StShowDai2Genka1 = ""
        StShowGenka2 = ""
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

        ' Running sums: P from fields 2/3 (or 31), P2 from 29/3 (or 32), C from 4/5, F from 11/12,
        ' SS from 13/14, EN from 15/16, TP from 18/19, TK from 20/21, Y1 from 22/23, Y2 from
        ' 24/25, Y3 from 26/27.
        P = 0
        P2 = 0
        C = 0
        F = 0
        SS = 0
        EN = 0
        TP = 0
        TK = 0
        Y1 = 0
        Y2 = 0
        Y3 = 0

        ' Only the 1-suffixed values and Dai2Genka1 are computed below; every 2-suffixed value,
        ' number or text, is only reset by this method.
        Genka1 = 0
        ShowGenka1 = 0
        Genka2 = 0
        ShowGenka2 = 0
        Dai2Genka1 = 0
        ShowDai2Genka1 = 0
        Dai2Genka2 = 0
        ShowDai2Genka2 = 0
        Calory1 = 0
        ShowCalory1 = 0
        Calory2 = 0
        ShowCalory2 = 0
        Fat1 = 0
        ShowFat1 = 0
        Fat2 = 0
        ShowFat2 = 0
        Seni1 = 0
        ShowSeni1 = 0
        Seni2 = 0
        ShowSeni2 = 0
        Shio1 = 0
        ShowShio1 = 0
        Shio2 = 0
        ShowShio2 = 0
        Tanpaku1 = 0
        ShowTanpaku1 = 0
        Tanpaku2 = 0
        ShowTanpaku2 = 0
        Tansui1 = 0
        ShowTansui1 = 0
        Tansui2 = 0
        ShowTansui2 = 0
        Yobi11 = 0
        ShowYobi11 = 0
        Yobi12 = 0
        ShowYobi12 = 0
        Yobi21 = 0
        ShowYobi21 = 0
        Yobi22 = 0
        ShowYobi22 = 0
        Yobi31 = 0
        ShowYobi31 = 0
        Yobi32 = 0
        ShowYobi32 = 0
        ' Sum of recipe weights for matched lines plus unmatched entries; it is the divisor for
        ' every result and for the scaled weights.
        HaigoAll = 0

        ' An empty recipe string or a trailing <> gives an empty entry with no third # part, so
        ' reading its weight throws and the Catch ends the run with a message box.
        Dim ResultGen() As String = Split(JikaGenHaigo, "<>")
        ' Counts matched lines over all entries of this call.
        IncaseDelledButSomething = 0


        ' ListBox7 receives the raw rows and ListBox8 the sorted rows; ListBox9 and ListBox10 are
        ' only emptied here.
        Form1.ListBox7.Items.Clear()
        Form1.ListBox8.Items.Clear()
        Form1.ListBox9.Items.Clear()
        Form1.ListBox10.Items.Clear()

        ' Each entry reopens and scans the whole file from the start, so the work grows with
        ' entries times file lines.
        For Each GenHaigoIngredient As String In ResultGen
            ' EntryFound and PreIngCheck both record whether this entry matched any line, and both
            ' are reset for each entry.
            Dim EntryFound As String = ""
            PreIngCheck = 0
            ' Parts 0 and 1 form the match key, and part 2 is the entry's recipe weight.
            Dim IngredientSplit() As String = Split(GenHaigoIngredient, "#")
            ' Any exception here ends the whole method after a message box: non-numeric text, a
            ' line too short for an index read, or a missing # part. Sums built so far stay in the
            ' module fields, but the results stay blank.
            Try


                If My.Computer.FileSystem.FileExists(File) Then
                    ' File number 32 is fixed and is closed by the Finally after every entry, so
                    ' the next entry can open it again.
                    FileOpen(32, File, OpenMode.Input)
                    Do While Not EOF(32)
                        IngStrBuff = LineInput(32)
                        Dim AfterSplit() As String = Split(IngStrBuff, ",")
                        ' AndAlso reads field 1 only when the code matches, so a blank or
                        ' one-field line is skipped. A matching entry needs at least two # parts,
                        ' or the index throws and the Catch ends the whole calculation. A second
                        ' matching line for the same entry is added to the sums again and listed
                        ' twice.
                        If AfterSplit(0) = IngredientSplit(0) AndAlso _
                            AfterSplit(1) = IngredientSplit(1) Then

                            ' The value defaults of 0 and unit defaults of 1 never reach a sum,
                            ' since each sum uses only values read inside its guarded branch.
                            Dim IngPrice As Decimal = 0
                            Dim IngWeight As Decimal = 1
                            Dim Calory As Decimal = 0
                            Dim CaloryTani As Decimal = 1
                            Dim Fat As Decimal = 0
                            Dim FatTani As Decimal = 1
                            Dim Seni As Decimal = 0
                            Dim SeniTani As Decimal = 1
                            Dim Shio As Decimal = 0
                            Dim ShioTani As Decimal = 1
                            Dim Tanpaku As Decimal = 0
                            Dim TanpakuTani As Decimal = 1
                            Dim Tansui As Decimal = 0
                            Dim TansuiTani As Decimal = 1
                            Dim Yobi1 As Decimal = 0
                            Dim Yobi1Tani As Decimal = 1
                            Dim Yobi2 As Decimal = 0
                            Dim Yobi2Tani As Decimal = 1
                            Dim Yobi3 As Decimal = 0
                            Dim Yobi3Tani As Decimal = 1
                            Dim Dai2IngPrice As Decimal = 0
                            Dim IngLossRate As Decimal = 0
                            Dim Dai2IngLossRate As Decimal = 0

                            Dim SumIngLossRate As Decimal = 0

                            Dim SumIngLossRate2 As Decimal = 0
                            ' The implicit conversion throws on empty or non-numeric text, which
                            ' sends control to the Catch.
                            Dim IngHaigoWt As Decimal = IngredientSplit(2)
                            Dim Calory222 As String = ""

                            ' And evaluates both sides, so field 3 is read even when field 2 is
                            ' empty. Only the exact text "0" is excluded as a weight; "0.0" would
                            ' pass, and its division would throw into the Catch.
                            If AfterSplit(2) <> "" And AfterSplit(3) <> "" And _
                               AfterSplit(3) <> "0" Then
                                IngPrice = AfterSplit(2)
                                IngWeight = AfterSplit(3)
                                If AfterSplit(31) <> "" Then
                                    IngLossRate = AfterSplit(31)
                                End If
                                ' A filled field 31 replaces the field 2 price outright. Example:
                                ' price 200, weight 1000, recipe weight 50 gives P += 200*50/1000
                                ' = 10 and shows 0.2.
                                If AfterSplit(31) <> "" Then
                                    SumIngLossRate = IngLossRate
                                Else
                                    SumIngLossRate = IngPrice
                                End If
                                P = P + (SumIngLossRate * IngHaigoWt / IngWeight)
                                Calory222 = SumIngLossRate / IngWeight
                            Else
                                ' One matched line without a usable price is enough to blank
                                ' StShowGenka1.
                                NoRiyouCount = NoRiyouCount + 1
                                Calory222 = "-"
                            End If

                            Dim Dai2Calory222 As String = ""
                            ' Second price, same scheme: field 29 over weight field 3, with field
                            ' 32 replacing it when filled. This condition runs on every matched
                            ' line, so each such line must reach index 29.
                            If AfterSplit(29) <> "" And AfterSplit(3) <> "" And _
                               AfterSplit(3) <> "0" Then
                                IngWeight = AfterSplit(3)
                                Dai2IngPrice = AfterSplit(29)
                                If AfterSplit(32) <> "" Then
                                    Dai2IngLossRate = AfterSplit(32)
                                End If
                                If AfterSplit(32) <> "" Then
                                    SumIngLossRate2 = Dai2IngLossRate
                                Else
                                    SumIngLossRate2 = Dai2IngPrice
                                End If
                                P2 = P2 + (SumIngLossRate2 * IngHaigoWt / IngWeight)
                                Dai2Calory222 = SumIngLossRate2 / IngWeight
                            Else
                                NoRiyouCount2 = NoRiyouCount2 + 1
                                Dai2Calory222 = "-"
                            End If


                            Dim Fat222 As String = ""
                            ' The remaining blocks share one pattern: add value × recipe weight ÷
                            ' unit to the sum, and show value ÷ unit, or "-" with a count when
                            ' unusable. The 222 names do not follow the fields; Fat222 shows
                            ' fields 4/5.
                            If AfterSplit(4) <> "" And _
                               AfterSplit(5) <> "" And _
                               AfterSplit(5) <> "0" Then
                                Calory = AfterSplit(4)
                                CaloryTani = AfterSplit(5)
                                ' Example: value 350 per unit 100 with recipe weight 50 adds 175
                                ' to C and shows 3.5.
                                C = C + (Calory * IngHaigoWt / CaloryTani)
                                Fat222 = Calory / CaloryTani
                            Else
                                NoRiyouCount3 = NoRiyouCount3 + 1
                                Fat222 = "-"
                            End If

                            Dim Seni222 As String = ""
                            ' Fields 11/12 feed F and are shown as Seni222.
                            If AfterSplit(11) <> "" And _
                               AfterSplit(12) <> "" And _
                               AfterSplit(12) <> "0" Then
                                Fat = AfterSplit(11)
                                FatTani = AfterSplit(12)
                                F = F + (Fat * IngHaigoWt / FatTani)
                                Seni222 = Fat / FatTani
                            Else
                                NoRiyouCount4 = NoRiyouCount4 + 1
                                Seni222 = "-"
                            End If

                            Dim Tanpaku222 As String = ""
                            ' Fields 13/14 feed SS and are shown as Tanpaku222.
                            If AfterSplit(13) <> "" And _
                              AfterSplit(14) <> "" And _
                              AfterSplit(14) <> "0" Then
                                Seni = AfterSplit(13)
                                SeniTani = AfterSplit(14)
                                SS = SS + (Seni * IngHaigoWt / SeniTani)
                                Tanpaku222 = Seni / SeniTani
                            Else
                                NoRiyouCount5 = NoRiyouCount5 + 1
                                Tanpaku222 = "-"
                            End If

                            Dim Shio222 As String = ""
                            ' Fields 15/16 feed EN and are shown as Shio222.
                            If AfterSplit(15) <> "" And _
                            AfterSplit(16) <> "" And _
                            AfterSplit(16) <> "0" Then
                                Shio = AfterSplit(15)
                                ShioTani = AfterSplit(16)
                                EN = EN + (Shio * IngHaigoWt / ShioTani)
                                Shio222 = Shio / ShioTani
                            Else
                                NoRiyouCount6 = NoRiyouCount6 + 1
                                Shio222 = "-"
                            End If

                            Dim Tansui222 As String = ""
                            ' Fields 18/19 feed TP and are shown as Tansui222.
                            If AfterSplit(18) <> "" And _
                            AfterSplit(19) <> "" And _
                            AfterSplit(19) <> "0" Then
                                Tanpaku = AfterSplit(18)
                                TanpakuTani = AfterSplit(19)
                                TP = TP + (Tanpaku * IngHaigoWt / TanpakuTani)
                                Tansui222 = Tanpaku / TanpakuTani
                            Else
                                NoRiyouCount7 = NoRiyouCount7 + 1
                                Tansui222 = "-"
                            End If

                            Dim Yobi11222 As String = ""
                            ' Fields 20/21 feed TK and are shown as Yobi11222.
                            If AfterSplit(20) <> "" And _
                            AfterSplit(21) <> "" And _
                            AfterSplit(21) <> "0" Then
                                Tansui = AfterSplit(20)
                                TansuiTani = AfterSplit(21)
                                TK = TK + (Tansui * IngHaigoWt / TansuiTani)
                                Yobi11222 = Tansui / TansuiTani
                            Else
                                NoRiyouCount8 = NoRiyouCount8 + 1
                                Yobi11222 = "-"
                            End If

                            Dim Yobi21222 As String = ""
                            ' Fields 22/23 feed Y1, fields 24/25 below feed Y2, and fields 26/27
                            ' feed Y3.
                            If AfterSplit(22) <> "" And _
                            AfterSplit(23) <> "" And _
                            AfterSplit(23) <> "0" Then
                                Yobi1 = AfterSplit(22)
                                Yobi1Tani = AfterSplit(23)
                                Y1 = Y1 + (Yobi1 * IngHaigoWt / Yobi1Tani)
                                Yobi21222 = Yobi1 / Yobi1Tani
                            Else
                                NoRiyouCount10 = NoRiyouCount10 + 1
                                Yobi21222 = "-"
                            End If

                            Dim Yobi31222 As String = ""
                            If AfterSplit(24) <> "" And _
                          AfterSplit(25) <> "" And _
                          AfterSplit(25) <> "0" Then
                                Yobi2 = AfterSplit(24)
                                Yobi2Tani = AfterSplit(25)
                                Y2 = Y2 + (Yobi2 * IngHaigoWt / Yobi2Tani)
                                Yobi31222 = Yobi2 / Yobi2Tani
                            Else
                                NoRiyouCount11 = NoRiyouCount11 + 1
                                Yobi31222 = "-"
                            End If

                            Dim Yobi322 As String = ""
                            If AfterSplit(26) <> "" And _
                              AfterSplit(27) <> "" And _
                              AfterSplit(27) <> "0" Then
                                Yobi3 = AfterSplit(26)
                                Yobi3Tani = AfterSplit(27)
                                Y3 = Y3 + (Yobi3 * IngHaigoWt / Yobi3Tani)
                                Yobi322 = Yobi3 / Yobi3Tani
                            Else
                                NoRiyouCount12 = NoRiyouCount12 + 1
                                Yobi322 = "-"
                            End If
                            ' Row layout is the recipe weight, a comma, then 14 <>-separated
                            ' parts: the two codes, the 11 shown figures, and field 10. The sort
                            ' below reads only up to the second comma, so a comma inside the parts
                            ' cuts the row text there.
                            Form1.ListBox7.Items.Add(IngHaigoWt & "," & AfterSplit(0) & "<>" & AfterSplit(1) & "<>" & Calory222 & "<>" & Dai2Calory222 & "<>" & Fat222 & "<>" & Seni222 & "<>" & Tanpaku222 & "<>" & Shio222 & "<>" & Tansui222 & "<>" & Yobi11222 & "<>" & Yobi21222 & "<>" & Yobi31222 & "<>" & Yobi322 & "<>" & AfterSplit(10))
                            HaigoAll = HaigoAll + IngHaigoWt
                            PreIngCheck = PreIngCheck + 1
                            IncaseDelledButSomething = IncaseDelledButSomething + 1
                            EntryFound = "atta"
                        End If
                    Loop
                End If

                ' An unmatched entry still adds its weight to HaigoAll, so the other rows' scaled
                ' weights include it. Its row keeps the same 14-part layout, with a deleted mark
                ' and "-" in every later part.
                If EntryFound = "" Then
                    HaigoAll = HaigoAll + IngredientSplit(2)
                End If
                If EntryFound = "" Then
                    Form1.ListBox7.Items.Add(IngredientSplit(2) & "," & IngredientSplit(0) & "<>" & IngredientSplit(1) & "(削除済)<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-<>-")
                End If
                ' An unmatched entry raises NoListCount and records its first code in List3. List3
                ' is not cleared in this method, so codes build up across calls, each one added
                ' once.
                If PreIngCheck = 0 Then
                    NoListCount = NoListCount + 1
                    If List3.Contains(IngredientSplit(0)) <> True Then
                        List3.Add(IngredientSplit(0))
                    End If
                End If
                'catch filecloase
            Catch ex As Exception
                ' Exit Sub still runs the Finally, so file 32 is closed before the method returns.
                MsgBox(ex.Message)
                Exit Sub
            Finally
                FileClose(32)
            End Try

        Next

        'Ksort to std sort
        Dim RowTexts As ArrayList = New ArrayList()         ' create a ArrayList
        ' These are parallel lists: index i of RowAmounts and RowTexts belongs to the same
        ' ListBox7 row.
        Dim RowAmounts As ArrayList = New ArrayList()
        For Each ThisGenIng_Data As String In Form1.ListBox7.Items
            Dim ThisGenIng() As String = Split(ThisGenIng_Data, ",")
            ' This loop is outside the Try, so a conversion failure here reaches the caller
            ' instead of the message box.
            Dim RowAmount As Double = ThisGenIng(0)
            RowAmounts.Add(RowAmount)
            RowTexts.Add(ThisGenIng(1))          ' add an item to the ArrayList
        Next

        ' A jagged pair: element 0 holds the texts and element 1 the amounts, each as an Object
        ' array.
        Dim objArray2(1)() As Object
        objArray2(0) = RowTexts.ToArray
        objArray2(1) = RowAmounts.ToArray


        Dim myComparer As myReverser = New myReverser()        ' create a Comparer object

        ' Array.Sort(keys, items, comparer) orders the amounts as myReverser compares them and
        ' moves each text with its amount, keeping the pairs aligned.
        Array.Sort(objArray2(1), objArray2(0), myComparer)
        Array.Sort(objArray2(1), objArray2(1), myComparer)  'Not Really needed but keep here...

        ' CheckChk is always the text "1000", so the first branch runs and rows are scaled to a
        ' 1000 total. Example: weights 300 and 200 with HaigoAll 500 become 600 and 400. A zero
        ' HaigoAll divides in Double, giving Infinity or NaN rather than an exception.
        Dim CheckChk As String = 1000
        For RowIndex As Integer = 0 To objArray2(0).Length - 1
            Dim StdWeight As String = 0
            If CheckChk <> "" And CheckChk <> "0" Then
                StdWeight = objArray2(1)(RowIndex) * (CDbl(CheckChk) / Convert.ToDouble(HaigoAll))
            Else
                StdWeight = "内訳単位重量なし"
            End If

            ' Every row text was built with exactly 14 parts, so indexes 0 to 13 are in range
            ' unless a file field itself contains "<>".
            Dim NameAsIs() As String = Split(CStr(objArray2(0)(RowIndex)), "<>")
            ' The ListBox8 row holds the weight, parts 0 to 12, the scaled weight, then part 13,
            ' all separated by commas.
            Form1.ListBox8.Items.Add(objArray2(1)(RowIndex) & "," & NameAsIs(0) & "," & NameAsIs(1) & "," & NameAsIs(2) & "," & NameAsIs(3) & "," & NameAsIs(4) & "," & NameAsIs(5) & "," & NameAsIs(6) & "," & NameAsIs(7) & "," & NameAsIs(8) & "," & NameAsIs(9) & "," & NameAsIs(10) & "," & NameAsIs(11) & "," & NameAsIs(12) & "," & StdWeight & "," & NameAsIs(13))
        Next RowIndex


        ' Results are produced only when every entry matched a line; otherwise all stay at the
        ' blanks set at the top.
        If NoListCount = 0 Then

            If NoRiyouCount = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    ' Example: P 150 and HaigoAll 500 give 300 per 1000 of recipe weight, and
                    ' ShiagariJuryoHi 80 makes it 300 / 0.8 = 375. ShiagariJuryoHi is used as a
                    ' percentage, and only HaigoAll is tested for zero before dividing.
                    Genka1 = (P * 1000) / HaigoAll 'ShiagariG 計算式
                    Genka1 = Genka1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ' An exact midpoint rounds away from zero, so 0.125 becomes 0.13, not 0.12.
                    ShowGenka1 = Math.Round(Genka1, 2, MidpointRounding.AwayFromZero)
                    ' The two Parse calls pass the rounded value through text and back under the
                    ' current culture before it is stored as text.
                    ShowGenka1 = Double.Parse(ShowGenka1)
                    ShowGenka1 = Decimal.Parse(ShowGenka1)
                    StShowGenka1 = ShowGenka1
                Else
                    ' A zero total weight leaves the result blank instead of dividing.
                    StShowGenka1 = ""
                End If

            Else
                StShowGenka1 = ""
            End If


            ' Second price: P2 over HaigoAll, handled the same way as the first price.
            If NoRiyouCount2 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Dai2Genka1 = (P2 * 1000) / HaigoAll 'ShiagariG 計算式
                    Dai2Genka1 = Dai2Genka1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowDai2Genka1 = Math.Round(Dai2Genka1, 2, MidpointRounding.AwayFromZero)
                    ShowDai2Genka1 = Double.Parse(ShowDai2Genka1)
                    ShowDai2Genka1 = Decimal.Parse(ShowDai2Genka1)
                    StShowDai2Genka1 = ShowDai2Genka1
                Else
                    StShowDai2Genka1 = ""
                End If

            Else
                StShowDai2Genka1 = ""
            End If

            ' From here each result uses the same formula on its own sum and counter: C gives
            ' Calory1.
            If NoRiyouCount3 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Calory1 = (C * 1000) / HaigoAll 'ShiagariG 計算式
                    Calory1 = Calory1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowCalory1 = Math.Round(Calory1, 2, MidpointRounding.AwayFromZero)
                    ShowCalory1 = Double.Parse(ShowCalory1)
                    ShowCalory1 = Decimal.Parse(ShowCalory1)
                    StShowCalory1 = ShowCalory1
                Else
                    StShowCalory1 = ""
                End If

            Else
                StShowCalory1 = ""
            End If
            ' F gives Fat1, from fields 11/12.
            If NoRiyouCount4 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Fat1 = (F * 1000) / HaigoAll 'ShiagariG 計算式
                    Fat1 = Fat1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowFat1 = Math.Round(Fat1, 2, MidpointRounding.AwayFromZero)
                    ShowFat1 = Double.Parse(ShowFat1)
                    ShowFat1 = Decimal.Parse(ShowFat1)
                    StShowFat1 = ShowFat1
                Else
                    StShowFat1 = ""
                End If
            Else
                StShowFat1 = ""
            End If
            ' SS gives Seni1, from fields 13/14.
            If NoRiyouCount5 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Seni1 = (SS * 1000) / HaigoAll 'ShiagariG 計算式
                    Seni1 = Seni1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowSeni1 = Math.Round(Seni1, 2, MidpointRounding.AwayFromZero)
                    ShowSeni1 = Double.Parse(ShowSeni1)
                    ShowSeni1 = Decimal.Parse(ShowSeni1)
                    StShowSeni1 = ShowSeni1
                Else
                    StShowSeni1 = ""
                End If
            Else
                StShowSeni1 = ""
            End If
            ' EN gives Shio1, from fields 15/16.
            If NoRiyouCount6 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Shio1 = (EN * 1000) / HaigoAll 'ShiagariG 計算式
                    Shio1 = Shio1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowShio1 = Math.Round(Shio1, 2, MidpointRounding.AwayFromZero)
                    ShowShio1 = Double.Parse(ShowShio1)
                    ShowShio1 = Decimal.Parse(ShowShio1)
                    StShowShio1 = ShowShio1
                Else
                    StShowShio1 = ""
                End If

            Else
                StShowShio1 = ""
            End If

            ' TP gives Tanpaku1, from fields 18/19.
            If NoRiyouCount7 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Tanpaku1 = (TP * 1000) / HaigoAll 'ShiagariG 計算式
                    Tanpaku1 = Tanpaku1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowTanpaku1 = Math.Round(Tanpaku1, 2, MidpointRounding.AwayFromZero)
                    ShowTanpaku1 = Double.Parse(ShowTanpaku1)
                    ShowTanpaku1 = Decimal.Parse(ShowTanpaku1)
                    StShowTanpaku1 = ShowTanpaku1
                Else
                    StShowTanpaku1 = ""
                End If

            Else
                StShowTanpaku1 = ""
            End If
            ' TK gives Tansui1, from fields 20/21.
            If NoRiyouCount8 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Tansui1 = (TK * 1000) / HaigoAll 'ShiagariG 計算式
                    Tansui1 = Tansui1 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowTansui1 = Math.Round(Tansui1, 2, MidpointRounding.AwayFromZero)
                    ShowTansui1 = Double.Parse(ShowTansui1)
                    ShowTansui1 = Decimal.Parse(ShowTansui1)
                    StShowTansui1 = ShowTansui1
                Else
                    StShowTansui1 = ""
                End If
            Else
                StShowTansui1 = ""
            End If
            ' Y1 gives Yobi11, from fields 22/23.
            If NoRiyouCount10 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Yobi11 = (Y1 * 1000) / HaigoAll 'ShiagariG 計算式
                    Yobi11 = Yobi11 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowYobi11 = Math.Round(Yobi11, 2, MidpointRounding.AwayFromZero)
                    ShowYobi11 = Double.Parse(ShowYobi11)
                    ShowYobi11 = Decimal.Parse(ShowYobi11)
                    StShowYobi11 = ShowYobi11
                Else
                    StShowYobi11 = ""
                End If
            Else
                StShowYobi11 = ""
            End If
            ' Y2 gives Yobi21, from fields 24/25.
            If NoRiyouCount11 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Yobi21 = (Y2 * 1000) / HaigoAll 'ShiagariG 計算式
                    Yobi21 = Yobi21 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowYobi21 = Math.Round(Yobi21, 2, MidpointRounding.AwayFromZero)
                    ShowYobi21 = Double.Parse(ShowYobi21)
                    ShowYobi21 = Decimal.Parse(ShowYobi21)
                    StShowYobi21 = ShowYobi21
                Else
                    StShowYobi21 = ""
                End If
            Else
                StShowYobi21 = ""
            End If

            ' Y3 gives Yobi31, from fields 26/27; Yobi12, Yobi22 and Yobi32 keep their reset
            ' values.
            If NoRiyouCount12 = 0 And NoListCount = 0 Then
                If HaigoAll <> 0 Then
                    Yobi31 = (Y3 * 1000) / HaigoAll 'ShiagariG 計算式
                    Yobi31 = Yobi31 / (ShiagariJuryoHi / 100) 'ShiagariG 計算式
                    ShowYobi31 = Math.Round(Yobi31, 2, MidpointRounding.AwayFromZero)
                    ShowYobi31 = Double.Parse(ShowYobi31)
                    ShowYobi31 = Decimal.Parse(ShowYobi31)
                    StShowYobi31 = ShowYobi31
                Else
                    StShowYobi31 = ""
                End If
            Else
                StShowYobi31 = ""
            End If


        End If

        '-------------------------------------------------------------

    End Sub
End Module
