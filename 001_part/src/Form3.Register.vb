Imports System.IO
Imports System.IO.Compression

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the whole form, appends one product line to File2, and copies the optional image.
    ''' Each Try block returns on failure, so a step runs only if all earlier ones succeeded, and
    ''' nothing is written until validation and the ID lookup have passed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Everything in this first block reads and rewrites only the form's own controls. The
        ' record file and the image folder are not touched until later blocks, so any Exit Sub or
        ' exception here leaves File2 exactly as it was.
        Try

            ' The price caption Label35 follows Config1 on every click, even when validation stops
            ' further down.
            If Config1 = "税抜き" Or Config1 = "" Then
                ' Label35 is set before any check can exit, so the caption follows Config1 even
                ' when the click is refused. An empty Config1 counts as tax-exclusive here,
                ' matching the price formula further down.
                Label35.Text = "(税抜き)"
            Else
                ' Any Config1 value other than the tax-exclusive text and the empty string shows
                ' the tax-inclusive caption.
                Label35.Text = "(税込み)"
            End If

            ' Name and category are the only required text fields; an empty name or category stops
            ' the click before anything else changes.
            If TextBox1.Text = "" Then
                ' MsgBox with OkOnly only informs. Exit Sub inside the Try never reaches the
                ' Catch, so no error text follows the notice and nothing below runs.
                MsgBox("製品の名前は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If
            ' The category is read from ComboBox29.Text, so a typed value that is not in the list
            ' is accepted as long as it is not empty. It goes into column 13 of the record as it
            ' stands.
            If ComboBox29.Text = "" Then
                MsgBox("製品の分類は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If
            'コンボと数字の組み合わせ
            If TextBox25.Text <> "" And ComboBox30.Text = "" Or TextBox25.Text = "" And ComboBox30.Text <> "" Then
                ' Price and tax rate travel together. A price of 500 with no rate chosen stops
                ' here, and so does a rate of 8% with an empty price. Both empty lets the product
                ' be saved without a price.
                MsgBox("販売価格と税率はペアで入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If

            'Change comma to "，"
            TextBox1.Text = Replace(TextBox1.Text, ",", "，")
            ' Every text box in these blocks ends up in the single comma-separated line appended
            ' to File2, so a half-width comma would shift all later columns. The full-width comma
            ' keeps the text but loses the separator meaning.
            TextBox2.Text = Replace(TextBox2.Text, ",", "，")
            ' Each pass maps a separator to a full-width character that none of the other passes
            ' look for. Running the comma, "<>" and "#" passes in this order or in any other
            ' therefore gives the same text.
            TextBox3.Text = Replace(TextBox3.Text, ",", "，")
            TextBox4.Text = Replace(TextBox4.Text, ",", "，")
            ' TextBox50 and TextBox51 also have their line breaks turned into "<br>" later,
            ' together with TextBox3 and TextBox4. This pass only handles the comma.
            TextBox50.Text = Replace(TextBox50.Text, ",", "，")
            TextBox51.Text = Replace(TextBox51.Text, ",", "，")
            TextBox53.Text = Replace(TextBox53.Text, ",", "，")
            TextBox54.Text = Replace(TextBox54.Text, ",", "，")
            ' TextBox53 through TextBox59 are the seven step texts that are later joined into
            ' WInstruction with "<>". A "<>" left in any of them would look like an extra
            ' separator in that column.
            TextBox55.Text = Replace(TextBox55.Text, ",", "，")
            TextBox56.Text = Replace(TextBox56.Text, ",", "，")
            TextBox57.Text = Replace(TextBox57.Text, ",", "，")
            TextBox58.Text = Replace(TextBox58.Text, ",", "，")
            ' TextBox59 is the last box in the comma pass. The same thirteen boxes then go through
            ' the "<>" pass and the "#" pass in the same order.
            TextBox59.Text = Replace(TextBox59.Text, ",", "，")


            'Change "<>" to "＜＞"
            TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞")
            ' "<>" separates entries inside Haigo, Haigo2 and WInstruction, and "#" separates
            ' fields inside an entry. Only the two-character pair is replaced; a lone "<" or ">"
            ' is left as typed.
            TextBox2.Text = Replace(TextBox2.Text, "<>", "＜＞")
            ' The line breaks in TextBox3 and TextBox4 are turned into "<br>" only later. "<br>"
            ' contains no adjacent "<>" pair, so the markers it adds are never mistaken for an
            ' entry separator.
            TextBox3.Text = Replace(TextBox3.Text, "<>", "＜＞")
            TextBox4.Text = Replace(TextBox4.Text, "<>", "＜＞")
            TextBox50.Text = Replace(TextBox50.Text, "<>", "＜＞")
            TextBox51.Text = Replace(TextBox51.Text, "<>", "＜＞")
            TextBox53.Text = Replace(TextBox53.Text, "<>", "＜＞")
            TextBox54.Text = Replace(TextBox54.Text, "<>", "＜＞")
            TextBox55.Text = Replace(TextBox55.Text, "<>", "＜＞")
            TextBox56.Text = Replace(TextBox56.Text, "<>", "＜＞")
            TextBox57.Text = Replace(TextBox57.Text, "<>", "＜＞")
            TextBox58.Text = Replace(TextBox58.Text, "<>", "＜＞")
            TextBox59.Text = Replace(TextBox59.Text, "<>", "＜＞")


            'Change "#" to "＃"
            TextBox1.Text = Replace(TextBox1.Text, "#", "＃")
            ' After the three passes, none of these thirteen text boxes holds a half-width ",",
            ' "<>" or "#". The full-width "＃" keeps the character visible without its
            ' field-separator meaning.
            TextBox2.Text = Replace(TextBox2.Text, "#", "＃")
            TextBox3.Text = Replace(TextBox3.Text, "#", "＃")
            TextBox4.Text = Replace(TextBox4.Text, "#", "＃")
            TextBox50.Text = Replace(TextBox50.Text, "#", "＃")
            TextBox51.Text = Replace(TextBox51.Text, "#", "＃")
            TextBox53.Text = Replace(TextBox53.Text, "#", "＃")
            TextBox54.Text = Replace(TextBox54.Text, "#", "＃")
            TextBox55.Text = Replace(TextBox55.Text, "#", "＃")
            TextBox56.Text = Replace(TextBox56.Text, "#", "＃")
            TextBox57.Text = Replace(TextBox57.Text, "#", "＃")
            TextBox58.Text = Replace(TextBox58.Text, "#", "＃")
            TextBox59.Text = Replace(TextBox59.Text, "#", "＃")


            'Change comma to "，"
            HaigoKind1.Text = Replace(HaigoKind1.Text, ",", "，")
            ' HaigoKind text becomes the fourth "#" field of an ingredient entry, so the same
            ' three separators are replaced here as well.
            HaigoKind2.Text = Replace(HaigoKind2.Text, ",", "，")
            ' All twenty kind boxes are rewritten even when their row is empty. An empty text
            ' stays empty, and a kind on an empty row is refused further down anyway.
            HaigoKind3.Text = Replace(HaigoKind3.Text, ",", "，")
            HaigoKind4.Text = Replace(HaigoKind4.Text, ",", "，")
            HaigoKind5.Text = Replace(HaigoKind5.Text, ",", "，")
            HaigoKind6.Text = Replace(HaigoKind6.Text, ",", "，")
            HaigoKind7.Text = Replace(HaigoKind7.Text, ",", "，")
            HaigoKind8.Text = Replace(HaigoKind8.Text, ",", "，")
            HaigoKind9.Text = Replace(HaigoKind9.Text, ",", "，")
            HaigoKind10.Text = Replace(HaigoKind10.Text, ",", "，")
            HaigoKind11.Text = Replace(HaigoKind11.Text, ",", "，")
            HaigoKind12.Text = Replace(HaigoKind12.Text, ",", "，")
            HaigoKind13.Text = Replace(HaigoKind13.Text, ",", "，")
            HaigoKind14.Text = Replace(HaigoKind14.Text, ",", "，")
            HaigoKind15.Text = Replace(HaigoKind15.Text, ",", "，")
            HaigoKind16.Text = Replace(HaigoKind16.Text, ",", "，")
            HaigoKind17.Text = Replace(HaigoKind17.Text, ",", "，")
            HaigoKind18.Text = Replace(HaigoKind18.Text, ",", "，")
            HaigoKind19.Text = Replace(HaigoKind19.Text, ",", "，")
            HaigoKind20.Text = Replace(HaigoKind20.Text, ",", "，")

            'Change "<>" to "＜＞"
            HaigoKind1.Text = Replace(HaigoKind1.Text, "<>", "＜＞")
            ' After this pass, a kind text such as "a<>b" is stored as "a＜＞b", so it cannot split
            ' one ingredient entry into two when the Haigo string is built.
            HaigoKind2.Text = Replace(HaigoKind2.Text, "<>", "＜＞")
            HaigoKind3.Text = Replace(HaigoKind3.Text, "<>", "＜＞")
            HaigoKind4.Text = Replace(HaigoKind4.Text, "<>", "＜＞")
            HaigoKind5.Text = Replace(HaigoKind5.Text, "<>", "＜＞")
            HaigoKind6.Text = Replace(HaigoKind6.Text, "<>", "＜＞")
            HaigoKind7.Text = Replace(HaigoKind7.Text, "<>", "＜＞")
            HaigoKind8.Text = Replace(HaigoKind8.Text, "<>", "＜＞")
            HaigoKind9.Text = Replace(HaigoKind9.Text, "<>", "＜＞")
            HaigoKind10.Text = Replace(HaigoKind10.Text, "<>", "＜＞")
            HaigoKind11.Text = Replace(HaigoKind11.Text, "<>", "＜＞")
            HaigoKind12.Text = Replace(HaigoKind12.Text, "<>", "＜＞")
            HaigoKind13.Text = Replace(HaigoKind13.Text, "<>", "＜＞")
            HaigoKind14.Text = Replace(HaigoKind14.Text, "<>", "＜＞")
            HaigoKind15.Text = Replace(HaigoKind15.Text, "<>", "＜＞")
            HaigoKind16.Text = Replace(HaigoKind16.Text, "<>", "＜＞")
            HaigoKind17.Text = Replace(HaigoKind17.Text, "<>", "＜＞")
            HaigoKind18.Text = Replace(HaigoKind18.Text, "<>", "＜＞")
            HaigoKind19.Text = Replace(HaigoKind19.Text, "<>", "＜＞")
            HaigoKind20.Text = Replace(HaigoKind20.Text, "<>", "＜＞")

            'Change "#" to "＃"
            HaigoKind1.Text = Replace(HaigoKind1.Text, "#", "＃")
            ' This is the last rewrite of the kind boxes. The texts left here are what the Haigo
            ' entries copy into their fourth field.
            HaigoKind2.Text = Replace(HaigoKind2.Text, "#", "＃")
            HaigoKind3.Text = Replace(HaigoKind3.Text, "#", "＃")
            HaigoKind4.Text = Replace(HaigoKind4.Text, "#", "＃")
            HaigoKind5.Text = Replace(HaigoKind5.Text, "#", "＃")
            HaigoKind6.Text = Replace(HaigoKind6.Text, "#", "＃")
            HaigoKind7.Text = Replace(HaigoKind7.Text, "#", "＃")
            HaigoKind8.Text = Replace(HaigoKind8.Text, "#", "＃")
            HaigoKind9.Text = Replace(HaigoKind9.Text, "#", "＃")
            HaigoKind10.Text = Replace(HaigoKind10.Text, "#", "＃")
            HaigoKind11.Text = Replace(HaigoKind11.Text, "#", "＃")
            HaigoKind12.Text = Replace(HaigoKind12.Text, "#", "＃")
            HaigoKind13.Text = Replace(HaigoKind13.Text, "#", "＃")
            HaigoKind14.Text = Replace(HaigoKind14.Text, "#", "＃")
            HaigoKind15.Text = Replace(HaigoKind15.Text, "#", "＃")
            HaigoKind16.Text = Replace(HaigoKind16.Text, "#", "＃")
            HaigoKind17.Text = Replace(HaigoKind17.Text, "#", "＃")
            HaigoKind18.Text = Replace(HaigoKind18.Text, "#", "＃")
            HaigoKind19.Text = Replace(HaigoKind19.Text, "#", "＃")
            HaigoKind20.Text = Replace(HaigoKind20.Text, "#", "＃")

            'Check if all of the text box data are Numeric
            Dim Numb As String = ""
            ' All numeric boxes are joined so that one character scan below covers them. For
            ' example, "12", "" and "3.5" give "123.5". TextBox22, TextBox23 and TextBox24 are not
            ' part of it, so their text is not limited to digits.
            Numb = Numb & TextBox5.Text
            Numb = Numb & TextBox6.Text
            Numb = Numb & TextBox7.Text
            Numb = Numb & TextBox8.Text
            Numb = Numb & TextBox9.Text
            Numb = Numb & TextBox10.Text
            Numb = Numb & TextBox11.Text
            Numb = Numb & TextBox12.Text
            Numb = Numb & TextBox13.Text
            Numb = Numb & TextBox14.Text
            Numb = Numb & TextBox15.Text
            Numb = Numb & TextBox16.Text
            Numb = Numb & TextBox17.Text
            Numb = Numb & TextBox18.Text
            Numb = Numb & TextBox19.Text
            ' The five TextBox19_n boxes sit between TextBox19 and TextBox20 in this string, in
            ' the same order their rows are read when Haigo is built.
            Numb = Numb & TextBox19_1.Text
            Numb = Numb & TextBox19_2.Text
            Numb = Numb & TextBox19_3.Text
            Numb = Numb & TextBox19_4.Text
            Numb = Numb & TextBox19_5.Text
            Numb = Numb & TextBox20.Text
            ' TextBox52 and TextBox25 are scanned together with the amounts, so they are held to
            ' the same digits-and-periods rule before their own range checks.
            Numb = Numb & TextBox52.Text
            Numb = Numb & TextBox25.Text
            Numb = Numb & TextBox26.Text
            Numb = Numb & TextBox27.Text
            Numb = Numb & TextBox28.Text
            Numb = Numb & TextBox29.Text
            Numb = Numb & TextBox30.Text
            Numb = Numb & TextBox31.Text
            Numb = Numb & TextBox32.Text
            Numb = Numb & TextBox33.Text
            Numb = Numb & TextBox34.Text
            Numb = Numb & TextBox35.Text
            Numb = Numb & TextBox36.Text
            Numb = Numb & TextBox37.Text
            Numb = Numb & TextBox38.Text
            Numb = Numb & TextBox39.Text
            Numb = Numb & TextBox40.Text
            Numb = Numb & TextBox41.Text
            Numb = Numb & TextBox42.Text
            Numb = Numb & TextBox43.Text
            Numb = Numb & TextBox44.Text
            Numb = Numb & TextBox45.Text
            Numb = Numb & TextBox46.Text
            Numb = Numb & TextBox47.Text
            Numb = Numb & TextBox48.Text
            ' TextBox49 closes the list. TextBox21, whose text is later used as the copy source
            ' path, is never added to it.
            Numb = Numb & TextBox49.Text
            ' Both the ASCII and the full-width period are removed so that decimals pass the scan.
            ' Any sign, exponent, space or thousands separator still fails it, so negative numbers
            ' never get through. Because the dots are stripped, "1.2.3" passes here as "123"; only
            ' the IsNumeric checks below reject it.
            Numb = Replace(Numb, ".", "")
            Numb = Replace(Numb, "．", "")
            ' An empty Numb means every numeric box is empty. That passes here, and the required
            ' check on TextBox52 catches it later.
            If Numb = "" Then
            Else
                ' Char.IsDigit accepts any Unicode decimal digit, not only ASCII 0–9. Full-width
                ' digits therefore pass this scan and are left to the IsNumeric checks and CDbl
                ' conversions below.
                Dim c As Char
                For Each c In Numb
                    If Char.IsDigit(c) = False Then
                        ' The message names no box, because the joined string no longer shows
                        ' which box the bad character came from. The first offending character
                        ' ends the whole click.
                        MessageBox.Show("配合量などには0以上の数字以外は入力できません。また、分割重量、販売価格、仕上り重量比などには0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Next
            End If

            ' IsNumeric runs per box because the scan above cannot see where the periods are
            ' placed. With "1.2.3" in TextBox5, this check fails and the message shows that text.
            ' VB's And does not short-circuit, but IsNumeric on an empty text simply returns
            ' False, so evaluating both sides does no harm.
            If TextBox5.Text <> "" And IsNumeric(TextBox5.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox5.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox6.Text <> "" And IsNumeric(TextBox6.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox6.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox7.Text <> "" And IsNumeric(TextBox7.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox7.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox8.Text <> "" And IsNumeric(TextBox8.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox8.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox9.Text <> "" And IsNumeric(TextBox9.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox9.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox10.Text <> "" And IsNumeric(TextBox10.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox10.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox11.Text <> "" And IsNumeric(TextBox11.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox11.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox12.Text <> "" And IsNumeric(TextBox12.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox12.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox13.Text <> "" And IsNumeric(TextBox13.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox13.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox14.Text <> "" And IsNumeric(TextBox14.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox14.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox15.Text <> "" And IsNumeric(TextBox15.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox15.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox16.Text <> "" And IsNumeric(TextBox16.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox16.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox17.Text <> "" And IsNumeric(TextBox17.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox17.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox18.Text <> "" And IsNumeric(TextBox18.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox18.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If


            ' TextBox19 and the five TextBox19_n boxes are the amounts for the rows of ComboBox15
            ' and ComboBox15_1 to ComboBox15_5. They are checked in the same order in which they
            ' were joined above.
            If TextBox19.Text <> "" And IsNumeric(TextBox19.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_1.Text <> "" And IsNumeric(TextBox19_1.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_1.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_2.Text <> "" And IsNumeric(TextBox19_2.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_2.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_3.Text <> "" And IsNumeric(TextBox19_3.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_3.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_4.Text <> "" And IsNumeric(TextBox19_4.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_4.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_5.Text <> "" And IsNumeric(TextBox19_5.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_5.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' TextBox20 is checked here for being numeric and must also be above zero further
            ' down. TextBox22 to TextBox24 are skipped, although they sit between TextBox20 and
            ' TextBox25 in the record.
            If TextBox20.Text <> "" And IsNumeric(TextBox20.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox20.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox25.Text <> "" And IsNumeric(TextBox25.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox25.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' TextBox52 is checked for being numeric before the required check below. An empty box
            ' passes here and is caught there, while a non-numeric one is reported by its text
            ' first.
            If TextBox52.Text <> "" And IsNumeric(TextBox52.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox52.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' From TextBox26 on, the boxes belong to the filling rows, two per row. The
            ' even-numbered box holds the amount and the odd-numbered box the denominator, in the
            ' same pairs the Haigo2 entries use later.
            If TextBox26.Text <> "" And IsNumeric(TextBox26.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox26.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox27.Text <> "" And IsNumeric(TextBox27.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox27.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Each filling box is checked on its own, so when several are bad, the first one in
            ' TextBox26-to-TextBox49 order is the one named.
            If TextBox28.Text <> "" And IsNumeric(TextBox28.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox28.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox29.Text <> "" And IsNumeric(TextBox29.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox29.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox30.Text <> "" And IsNumeric(TextBox30.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox30.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox31.Text <> "" And IsNumeric(TextBox31.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox31.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox32.Text <> "" And IsNumeric(TextBox32.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox32.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox33.Text <> "" And IsNumeric(TextBox33.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox33.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox34.Text <> "" And IsNumeric(TextBox34.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox34.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox35.Text <> "" And IsNumeric(TextBox35.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox35.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox36.Text <> "" And IsNumeric(TextBox36.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox36.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox37.Text <> "" And IsNumeric(TextBox37.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox37.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox38.Text <> "" And IsNumeric(TextBox38.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox38.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox39.Text <> "" And IsNumeric(TextBox39.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox39.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox40.Text <> "" And IsNumeric(TextBox40.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox40.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox41.Text <> "" And IsNumeric(TextBox41.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox41.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox42.Text <> "" And IsNumeric(TextBox42.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox42.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox43.Text <> "" And IsNumeric(TextBox43.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox43.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox44.Text <> "" And IsNumeric(TextBox44.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox44.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox45.Text <> "" And IsNumeric(TextBox45.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox45.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox46.Text <> "" And IsNumeric(TextBox46.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox46.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox47.Text <> "" And IsNumeric(TextBox47.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox47.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox48.Text <> "" And IsNumeric(TextBox48.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox48.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Once this last IsNumeric check passes, every non-empty numeric box is known to
            ' convert with CDbl, and the comparisons that follow rely on that.
            If TextBox49.Text <> "" And IsNumeric(TextBox49.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox49.Text & "は、数字ではありません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' TextBox52 is the one numeric box that must always be filled.
            If TextBox52.Text = "" Then
                System.Windows.Forms.MessageBox.Show("仕上り重量比は、必ず入力してください。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If


            ' Both bounds are inclusive: 1 and 100 pass, while 0.5 and 100.1 do not. CDbl cannot
            ' fail here, because IsNumeric has already accepted the text.
            If CDbl(TextBox52.Text) > 100 Or CDbl(TextBox52.Text) < 1 Then
                System.Windows.Forms.MessageBox.Show("仕上り重量比は、1以上100以下の数字でなくてはなりません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' The digit scan has already rejected "-", so only a zero such as "0" or "0.00"
            ' reaches these two messages.
            If (TextBox20.Text <> "" AndAlso CDbl(TextBox20.Text) <= 0) Then
                ' Only values of zero or less stop here. A value such as 0.5 passes, even though
                ' the message mentions 1 or more.
                System.Windows.Forms.MessageBox.Show("分割重量は、1以上の数字でなくてはなりません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox25.Text <> "" AndAlso CDbl(TextBox25.Text) <= 0 Then
                ' As with TextBox20, any positive price passes, including fractions such as 0.5,
                ' and the tax calculation below then works on that value.
                System.Windows.Forms.MessageBox.Show("販売価格は、1以上の数字でなくてはなりません。", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            'コンボと数字の組み合わせ
            If ComboBox1.Text <> "" And TextBox5.Text = "" Or ComboBox1.Text = "" And TextBox5.Text <> "" Then
                ' The first pair check covers ComboBox1 and TextBox5. An amount typed without a
                ' material, or a material chosen without an amount, stops the click before any
                ' Haigo entry is built.
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' VB's And binds tighter than Or, so each of these checks reads as (material set and
            ' amount empty) or (material empty and amount set). Exactly one of the two being
            ' filled is an error; both empty means the row is unused.
            If ComboBox2.Text <> "" And TextBox6.Text = "" Or ComboBox2.Text = "" And TextBox6.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox3.Text <> "" And TextBox7.Text = "" Or ComboBox3.Text = "" And TextBox7.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox4.Text <> "" And TextBox8.Text = "" Or ComboBox4.Text = "" And TextBox8.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox5.Text <> "" And TextBox9.Text = "" Or ComboBox5.Text = "" And TextBox9.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox6.Text <> "" And TextBox10.Text = "" Or ComboBox6.Text = "" And TextBox10.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox7.Text <> "" And TextBox11.Text = "" Or ComboBox7.Text = "" And TextBox11.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox8.Text <> "" And TextBox12.Text = "" Or ComboBox8.Text = "" And TextBox12.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox9.Text <> "" And TextBox13.Text = "" Or ComboBox9.Text = "" And TextBox13.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox10.Text <> "" And TextBox14.Text = "" Or ComboBox10.Text = "" And TextBox14.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox11.Text <> "" And TextBox15.Text = "" Or ComboBox11.Text = "" And TextBox15.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox12.Text <> "" And TextBox16.Text = "" Or ComboBox12.Text = "" And TextBox16.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox13.Text <> "" And TextBox17.Text = "" Or ComboBox13.Text = "" And TextBox17.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox14.Text <> "" And TextBox18.Text = "" Or ComboBox14.Text = "" And TextBox18.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15.Text <> "" And TextBox19.Text = "" Or ComboBox15.Text = "" And TextBox19.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' ComboBox15_1 to ComboBox15_5 pair with TextBox19_1 to TextBox19_5 in the same way.
            ' These are the rows whose kinds sit in HaigoKind16 to HaigoKind20.
            If ComboBox15_1.Text <> "" And TextBox19_1.Text = "" Or ComboBox15_1.Text = "" And TextBox19_1.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_2.Text <> "" And TextBox19_2.Text = "" Or ComboBox15_2.Text = "" And TextBox19_2.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_3.Text <> "" And TextBox19_3.Text = "" Or ComboBox15_3.Text = "" And TextBox19_3.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_4.Text <> "" And TextBox19_4.Text = "" Or ComboBox15_4.Text = "" And TextBox19_4.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' ComboBox15_5 with TextBox19_5 is the last main-row pair. Once past it, every main
            ' row is either complete or fully empty.
            If ComboBox15_5.Text <> "" And TextBox19_5.Text = "" Or ComboBox15_5.Text = "" And TextBox19_5.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Only the material combo is tested here. The pair checks above already guarantee that
            ' a filled ComboBox1 has a filled TextBox5, so a kind is refused exactly when its row
            ' is empty.
            If ComboBox1.Text = "" And HaigoKind1.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox2.Text = "" And HaigoKind2.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox3.Text = "" And HaigoKind3.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox4.Text = "" And HaigoKind4.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox5.Text = "" And HaigoKind5.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox6.Text = "" And HaigoKind6.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox7.Text = "" And HaigoKind7.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox8.Text = "" And HaigoKind8.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox9.Text = "" And HaigoKind9.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox10.Text = "" And HaigoKind10.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox11.Text = "" And HaigoKind11.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox12.Text = "" And HaigoKind12.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox13.Text = "" And HaigoKind13.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox14.Text = "" And HaigoKind14.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15.Text = "" And HaigoKind15.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' HaigoKind16–20 pair with ComboBox15_1–15_5, not with ComboBox16–20; ComboBox16–20
            ' belong to the filling rows.
            If ComboBox15_1.Text = "" And HaigoKind16.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_2.Text = "" And HaigoKind17.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_3.Text = "" And HaigoKind18.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_4.Text = "" And HaigoKind19.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' This is the last kind check. After it, any kind text sits on a row whose material
            ' and amount are both present, so every Haigo entry's fourth field belongs to a
            ' complete row.
            If ComboBox15_5.Text = "" And HaigoKind20.Text <> "" Then
                Call System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' A filling row must have its material, amount and denominator either all filled or
            ' all empty; any mix of the three is rejected.
            If Not (ComboBox16.Text <> "" And TextBox26.Text <> "" And TextBox27.Text <> "") And Not (ComboBox16.Text = "" And TextBox26.Text = "" And TextBox27.Text = "") Then
                ' For example, ComboBox16 filled with TextBox26 set to 30 but TextBox27 empty is
                ' neither all-filled nor all-empty, so both Not terms are true and the row is
                ' refused.
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Each later filling row repeats the rule with its own pair of boxes: ComboBox17 with
            ' TextBox28 and TextBox29, and so on up to ComboBox27 with TextBox48 and TextBox49.
            If Not (ComboBox17.Text <> "" And TextBox28.Text <> "" And TextBox29.Text <> "") And Not (ComboBox17.Text = "" And TextBox28.Text = "" And TextBox29.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox18.Text <> "" And TextBox30.Text <> "" And TextBox31.Text <> "") And Not (ComboBox18.Text = "" And TextBox30.Text = "" And TextBox31.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox19.Text <> "" And TextBox32.Text <> "" And TextBox33.Text <> "") And Not (ComboBox19.Text = "" And TextBox32.Text = "" And TextBox33.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox20.Text <> "" And TextBox34.Text <> "" And TextBox35.Text <> "") And Not (ComboBox20.Text = "" And TextBox34.Text = "" And TextBox35.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox21.Text <> "" And TextBox36.Text <> "" And TextBox37.Text <> "") And Not (ComboBox21.Text = "" And TextBox36.Text = "" And TextBox37.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox22.Text <> "" And TextBox38.Text <> "" And TextBox39.Text <> "") And Not (ComboBox22.Text = "" And TextBox38.Text = "" And TextBox39.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox23.Text <> "" And TextBox40.Text <> "" And TextBox41.Text <> "") And Not (ComboBox23.Text = "" And TextBox40.Text = "" And TextBox41.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox24.Text <> "" And TextBox42.Text <> "" And TextBox43.Text <> "") And Not (ComboBox24.Text = "" And TextBox42.Text = "" And TextBox43.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox25.Text <> "" And TextBox44.Text <> "" And TextBox45.Text <> "") And Not (ComboBox25.Text = "" And TextBox44.Text = "" And TextBox45.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If Not (ComboBox26.Text <> "" And TextBox46.Text <> "" And TextBox47.Text <> "") And Not (ComboBox26.Text = "" And TextBox46.Text = "" And TextBox47.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' After this last filling row passes, each of ComboBox16 to ComboBox27 is either
            ' complete with both numbers or fully empty, so every Haigo2 entry carries an amount
            ' and a denominator.
            If Not (ComboBox27.Text <> "" And TextBox48.Text <> "" And TextBox49.Text <> "") And Not (ComboBox27.Text = "" And TextBox48.Text = "" And TextBox49.Text = "") Then
                Call System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If TextBox20.Text <> "" AndAlso CDbl(TextBox20.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox25.Text <> "" AndAlso CDbl(TextBox25.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' The odd-numbered boxes 27–49 are written into Haigo2 as denominators, so a zero
            ' value is rejected before anything is stored.
            If TextBox27.Text <> "" AndAlso CDbl(TextBox27.Text) = CDbl("0") Then
                ' A text such as "0" or "0.00" converts to 0 and is refused. Because the
                ' all-or-nothing check above ran first, an empty denominator here means the whole
                ' row is empty.
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox29.Text <> "" AndAlso CDbl(TextBox29.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox31.Text <> "" AndAlso CDbl(TextBox31.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox33.Text <> "" AndAlso CDbl(TextBox33.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox35.Text <> "" AndAlso CDbl(TextBox35.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox37.Text <> "" AndAlso CDbl(TextBox37.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox39.Text <> "" AndAlso CDbl(TextBox39.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox41.Text <> "" AndAlso CDbl(TextBox41.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox43.Text <> "" AndAlso CDbl(TextBox43.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox45.Text <> "" AndAlso CDbl(TextBox45.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox47.Text <> "" AndAlso CDbl(TextBox47.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Only an exact zero is refused, so a denominator such as 0.5 is accepted.
            If TextBox49.Text <> "" AndAlso CDbl(TextBox49.Text) = CDbl("0") Then
                Call System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", System.Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim s5 As Double
            Dim s6 As Double
            Dim s7 As Double
            Dim s8 As Double
            Dim s9 As Double
            Dim s10 As Double
            Dim s11 As Double
            Dim s12 As Double
            Dim s13 As Double
            Dim s14 As Double
            Dim s15 As Double
            Dim s16 As Double
            Dim s17 As Double
            Dim s18 As Double
            Dim s19 As Double
            Dim s19_1 As Double
            Dim s19_2 As Double
            Dim s19_3 As Double
            Dim s19_4 As Double
            Dim s19_5 As Double
            Dim s20 As Double
            Dim s25 As Double
            Dim s26 As Double
            Dim s27 As Double
            Dim s28 As Double
            Dim s29 As Double
            Dim s30 As Double
            Dim s31 As Double
            Dim s32 As Double
            Dim s33 As Double
            Dim s34 As Double
            Dim s35 As Double
            Dim s36 As Double
            Dim s37 As Double
            Dim s38 As Double
            Dim s39 As Double
            Dim s40 As Double
            Dim s41 As Double
            Dim s42 As Double
            Dim s43 As Double
            Dim s44 As Double
            Dim s45 As Double
            Dim s46 As Double
            Dim s47 As Double
            Dim s48 As Double
            Dim s49 As Double

            If TextBox5.Text <> "" Then s5 = CDbl(TextBox5.Text)
            If TextBox6.Text <> "" Then s6 = CDbl(TextBox6.Text)
            If TextBox7.Text <> "" Then s7 = CDbl(TextBox7.Text)
            If TextBox8.Text <> "" Then s8 = CDbl(TextBox8.Text)
            If TextBox9.Text <> "" Then s9 = CDbl(TextBox9.Text)
            If TextBox10.Text <> "" Then s10 = CDbl(TextBox10.Text)
            If TextBox11.Text <> "" Then s11 = CDbl(TextBox11.Text)
            If TextBox12.Text <> "" Then s12 = CDbl(TextBox12.Text)
            If TextBox13.Text <> "" Then s13 = CDbl(TextBox13.Text)
            If TextBox14.Text <> "" Then s14 = CDbl(TextBox14.Text)
            If TextBox15.Text <> "" Then s15 = CDbl(TextBox15.Text)
            If TextBox16.Text <> "" Then s16 = CDbl(TextBox16.Text)
            If TextBox17.Text <> "" Then s17 = CDbl(TextBox17.Text)
            If TextBox18.Text <> "" Then s18 = CDbl(TextBox18.Text)

            If TextBox19.Text <> "" Then s19 = CDbl(TextBox19.Text)
            If TextBox19_1.Text <> "" Then s19_1 = CDbl(TextBox19_1.Text)
            If TextBox19_2.Text <> "" Then s19_2 = CDbl(TextBox19_2.Text)
            If TextBox19_3.Text <> "" Then s19_3 = CDbl(TextBox19_3.Text)
            If TextBox19_4.Text <> "" Then s19_4 = CDbl(TextBox19_4.Text)
            If TextBox19_5.Text <> "" Then s19_5 = CDbl(TextBox19_5.Text)

            If TextBox20.Text <> "" Then s20 = CDbl(TextBox20.Text)
            If TextBox25.Text <> "" Then s25 = CDbl(TextBox25.Text)
            If TextBox26.Text <> "" Then s26 = CDbl(TextBox26.Text)
            If TextBox27.Text <> "" Then s27 = CDbl(TextBox27.Text)
            If TextBox28.Text <> "" Then s28 = CDbl(TextBox28.Text)
            If TextBox29.Text <> "" Then s29 = CDbl(TextBox29.Text)
            If TextBox30.Text <> "" Then s30 = CDbl(TextBox30.Text)
            If TextBox31.Text <> "" Then s31 = CDbl(TextBox31.Text)
            If TextBox32.Text <> "" Then s32 = CDbl(TextBox32.Text)
            If TextBox33.Text <> "" Then s33 = CDbl(TextBox33.Text)
            If TextBox34.Text <> "" Then s34 = CDbl(TextBox34.Text)
            If TextBox35.Text <> "" Then s35 = CDbl(TextBox35.Text)
            If TextBox36.Text <> "" Then s36 = CDbl(TextBox36.Text)
            If TextBox37.Text <> "" Then s37 = CDbl(TextBox37.Text)
            If TextBox38.Text <> "" Then s38 = CDbl(TextBox38.Text)
            If TextBox39.Text <> "" Then s39 = CDbl(TextBox39.Text)
            If TextBox40.Text <> "" Then s40 = CDbl(TextBox40.Text)
            If TextBox41.Text <> "" Then s41 = CDbl(TextBox41.Text)
            If TextBox42.Text <> "" Then s42 = CDbl(TextBox42.Text)
            If TextBox43.Text <> "" Then s43 = CDbl(TextBox43.Text)
            If TextBox44.Text <> "" Then s44 = CDbl(TextBox44.Text)
            If TextBox45.Text <> "" Then s45 = CDbl(TextBox45.Text)
            If TextBox46.Text <> "" Then s46 = CDbl(TextBox46.Text)
            If TextBox47.Text <> "" Then s47 = CDbl(TextBox47.Text)
            If TextBox48.Text <> "" Then s48 = CDbl(TextBox48.Text)
            If TextBox49.Text <> "" Then s49 = CDbl(TextBox49.Text)


        Catch ex As Exception
            ' Returning here leaves File2 and the image folder untouched, but the separator
            ' replacements already made in the boxes stay in place.
            MsgBox(ex.Message)
            Return
        End Try

        ' This second block only looks at the files and works out ID2. It writes nothing, and the
        ' directory it may create is the only change on disk before the append.
        Try
            ' The material data file must exist before any product can be registered. Dir is
            ' created on demand because the image copy below writes under Dir\ItemsImage.
            If My.Computer.FileSystem.FileExists(File) = False Then
                ' Only File is required here. File2, which the record is appended to later, may be
                ' absent.
                MsgBox("原材料データファイルが未登録です", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If
            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If

            'ID2の算出
            If My.Computer.FileSystem.FileExists(File2) Then
                Try
                    ' The new ID is one more than the first column of the last line; for example,
                    ' a last line starting "42," gives 43. Earlier lines are read, but only the
                    ' last one decides the ID. An empty file gives 1. A line whose first column is
                    ' not an integer, including a blank line, throws, and registration stops.
                    FileOpen(1, File2, OpenMode.Input)
                    If EOF(1) Then
                        ID2 = 1
                    Else
                        Do Until EOF(1)
                            ' StrBuff2 is overwritten on every pass and is not cleared here, so
                            ' after the loop it still holds the text of the last line read.
                            StrBuff2 = LineInput(1)
                            Dim s As String() = Split(StrBuff2, ",")
                            ' Split on "," leaves s(0) as everything before the first comma, so
                            ' only the leading ID column is converted and the rest of the line is
                            ' ignored.
                            ID2 = CInt(s(0)) + 1
                        Loop
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    ' Finally also runs after the Exit Sub in the Catch, so file number 1 is
                    ' released before the append below opens file number 2 on the same path.
                    FileClose(1)
                End Try
            Else
                ID2 = 1
            End If
            ' The limit is tested only after ID2 has been worked out. When the test is true, the
            ' click ends here with nothing written.
            If Len(ID2) = 5 Then
                MsgBox("製品登録の容量を超えました", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        Catch ex As Exception
            ' An exception from the existence checks or from creating Dir ends up here, before any
            ' line has been appended.
            MsgBox(ex.Message)
            Return
        End Try

        ' This third block turns the row controls into the two entry strings. It changes only
        ' controls and those strings, and nothing on disk.
        Try
            'Calculate Haigo data
            Haigo = ""

            ' Rows are read in screen order: ComboBox1 to ComboBox15, then ComboBox15_1 to
            ' ComboBox15_5. Each filled row appends one entry. Haigo is not declared in this
            ' method, so the reset just above is what keeps an earlier click's entries out.
            If ComboBox1.Text <> "" Then
                ' Only s(0) and s(1) are used, so if the combo text holds more commas, anything
                ' after the second one is not stored.
                Dim s As String() = Split(ComboBox1.Text, ",")
                ' The combo text is expected as "code,name"; without a comma, s(1) does not exist
                ' and the exception ends the click in the Catch below. For a code containing "J",
                ' the last JikaAddWord.Length characters of the name are dropped without being
                ' compared, and a name shorter than JikaAddWord throws.
                If s(0).Contains("J") Then
                    ' For example, with a three-character JikaAddWord, a ten-character name keeps
                    ' its first seven characters.
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Each entry has nine "#"-separated fields: code, name, amount, HaigoKind, then
                ' five empty ones. For example, code M3, name Salt, amount 2 and no kind give
                ' "M3#Salt#2######". Entries are joined with "<>". The amount cannot contain ",",
                ' "<>" or "#", because the digit scan allowed only digits and periods.
                Haigo = Haigo & s(0) & "#" & s(1) & "#" & TextBox5.Text & "#" & HaigoKind1.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox2.Text <> "" Then
                Dim s As String() = Split(ComboBox2.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Rows after the first always add a leading "<>". With ComboBox1, ComboBox2 and
                ' ComboBox3 filled, the result reads entry1<>entry2<>entry3.
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox6.Text & "#" & HaigoKind2.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox3.Text <> "" Then
                Dim s As String() = Split(ComboBox3.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox7.Text & "#" & HaigoKind3.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox4.Text <> "" Then
                Dim s As String() = Split(ComboBox4.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox8.Text & "#" & HaigoKind4.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox5.Text <> "" Then
                Dim s As String() = Split(ComboBox5.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox9.Text & "#" & HaigoKind5.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox6.Text <> "" Then
                Dim s As String() = Split(ComboBox6.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox10.Text & "#" & HaigoKind6.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox7.Text <> "" Then
                Dim s As String() = Split(ComboBox7.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox11.Text & "#" & HaigoKind7.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox8.Text <> "" Then
                Dim s As String() = Split(ComboBox8.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox12.Text & "#" & HaigoKind8.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox9.Text <> "" Then
                Dim s As String() = Split(ComboBox9.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox13.Text & "#" & HaigoKind9.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox10.Text <> "" Then
                Dim s As String() = Split(ComboBox10.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox14.Text & "#" & HaigoKind10.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox11.Text <> "" Then
                Dim s As String() = Split(ComboBox11.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox15.Text & "#" & HaigoKind11.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox12.Text <> "" Then
                Dim s As String() = Split(ComboBox12.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox16.Text & "#" & HaigoKind12.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox13.Text <> "" Then
                Dim s As String() = Split(ComboBox13.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox17.Text & "#" & HaigoKind13.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox14.Text <> "" Then
                Dim s As String() = Split(ComboBox14.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox18.Text & "#" & HaigoKind14.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15.Text <> "" Then
                Dim s As String() = Split(ComboBox15.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' ComboBox15 pairs with TextBox19 and HaigoKind15. For rows 1 to 15, the amount
                ' box number runs four ahead of the combo number, and the kind box number matches
                ' it.
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19.Text & "#" & HaigoKind15.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_1.Text <> "" Then
                Dim s As String() = Split(ComboBox15_1.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' The 15_n rows take their amounts from TextBox19_n and their kinds from
                ' HaigoKind16 to HaigoKind20, so their entries always come after the row-15 entry
                ' in Haigo.
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19_1.Text & "#" & HaigoKind16.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_2.Text <> "" Then
                Dim s As String() = Split(ComboBox15_2.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19_2.Text & "#" & HaigoKind17.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_3.Text <> "" Then
                Dim s As String() = Split(ComboBox15_3.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19_3.Text & "#" & HaigoKind18.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_4.Text <> "" Then
                Dim s As String() = Split(ComboBox15_4.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19_4.Text & "#" & HaigoKind19.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_5.Text <> "" Then
                Dim s As String() = Split(ComboBox15_5.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' HaigoKind20 is the last kind field used. After this row the main-ingredient
                ' string is complete, apart from a possible leading "<>".
                Haigo = Haigo & "<>" & s(0) & "#" & s(1) & "#" & TextBox19_5.Text & "#" & HaigoKind20.Text & "#" & "#" & "#" & "#" & "#"
            End If


            ' An empty Haigo is how "no main ingredient at all" is detected, which is why this
            ' check comes after the string is built.
            If Haigo = "" Then
                ' Haigo is empty only when all twenty main material combos are empty. A product
                ' with fillings but no main material is therefore refused here.
                MsgBox("配合(生地)の材料がひとつも入力されていません。" & vbCrLf & vbCrLf & _
                       "配合(生地)の材料は、ひとつ以上入力されていないと、製品の登録はできません。配合(フィリング等)は、" & _
                       "ひとつも入力されていなくても製品を登録できます", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If
            ' Multiline texts are stored with "<br>" in place of CRLF so that the record stays on
            ' one line. The boxes are switched back after the write, and TextBox54–59 are handled
            ' the same way further down.
            TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>")
            TextBox4.Text = Replace(TextBox4.Text, vbCrLf, "<br>")
            TextBox50.Text = Replace(TextBox50.Text, vbCrLf, "<br>")
            TextBox51.Text = Replace(TextBox51.Text, vbCrLf, "<br>")




            ' When row 1 is empty, the string begins with the "<>" of a later row. Removing it
            ' keeps the first entry from being empty.
            If Haigo <> "" AndAlso Haigo.Substring(0, 2) = "<>" Then
                ' For example, "<>M3#Salt#2######" becomes "M3#Salt#2######". The Haigo <> "" test
                ' always holds at this point, because an empty Haigo has already left the method
                ' above.
                Haigo = Haigo.Remove(0, 2)
            End If

            Haigo2 = ""
            ' The filling rows ComboBox16 to ComboBox27 are read in order. Haigo2 was reset just
            ' above for the same reason as Haigo.
            If ComboBox16.Text <> "" Then
                Dim s As String() = Split(ComboBox16.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Filling entries use the same nine-field shape as Haigo, but the fourth field
                ' holds the denominator from the odd-numbered box (TextBox27, 29 … 49) instead of
                ' a kind.
                Haigo2 = Haigo2 & s(0) & "#" & s(1) & "#" & TextBox26.Text & "#" & TextBox27.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox17.Text <> "" Then
                Dim s As String() = Split(ComboBox17.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' A row with amount 30 and denominator 100 adds "<>" followed by
                ' "code#name#30#100#####", which is nine fields with the last five empty.
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox28.Text & "#" & TextBox29.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox18.Text <> "" Then
                Dim s As String() = Split(ComboBox18.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox30.Text & "#" & TextBox31.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox19.Text <> "" Then
                Dim s As String() = Split(ComboBox19.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox32.Text & "#" & TextBox33.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox20.Text <> "" Then
                Dim s As String() = Split(ComboBox20.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox34.Text & "#" & TextBox35.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox21.Text <> "" Then
                Dim s As String() = Split(ComboBox21.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox36.Text & "#" & TextBox37.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox22.Text <> "" Then
                Dim s As String() = Split(ComboBox22.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox38.Text & "#" & TextBox39.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox23.Text <> "" Then
                Dim s As String() = Split(ComboBox23.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox40.Text & "#" & TextBox41.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox24.Text <> "" Then
                Dim s As String() = Split(ComboBox24.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox42.Text & "#" & TextBox43.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox25.Text <> "" Then
                Dim s As String() = Split(ComboBox25.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox44.Text & "#" & TextBox45.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox26.Text <> "" Then
                Dim s As String() = Split(ComboBox26.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox46.Text & "#" & TextBox47.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox27.Text <> "" Then
                Dim s As String() = Split(ComboBox27.Text, ",")
                If s(0).Contains("J") Then
                    s(1) = s(1).Remove(s(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' ComboBox27 with TextBox48 and TextBox49 is the last filling row, matching the
                ' last denominator check above.
                Haigo2 = Haigo2 & "<>" & s(0) & "#" & s(1) & "#" & TextBox48.Text & "#" & TextBox49.Text & "#" & "#" & "#" & "#" & "#"
            End If

            ' Fillings are optional, so Haigo2 may stay empty and is then written as an empty
            ' column 10.
            If Haigo2 <> "" AndAlso Haigo2.Substring(0, 2) = "<>" Then
                ' The AndAlso above matters. Substring(0, 2) on an empty Haigo2 would throw, and
                ' Haigo2 is empty whenever no filling row is used.
                Haigo2 = Haigo2.Remove(0, 2)
            End If

        Catch ex As Exception
            ' By this point, the CRLF-to-"<br>" rewrite of TextBox3, TextBox4, TextBox50 and
            ' TextBox51 may already have run. For example, an exception while building Haigo2
            ' returns here and skips the code that turns those markers back.
            MsgBox(ex.Message)
            Return
        End Try

        Try
            ' Column 12 holds "%" when RadioButton1 is checked and "g" otherwise; nothing else is
            ' ever written there.
            If RadioButton1.Checked = True Then
                ' PERORG is not declared in this method, but it is set on every click before the
                ' record is written, so a value from an earlier click is never reused.
                PERORG = "%"
            Else
                PERORG = "g"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try

        Try
            ' Nothing on a Decimal is 0, so Per stays 0 until one of the known rates matches.
            Dim Per As Decimal = Nothing
            Dim WPer As String = ""

            ' Only the exact texts "10%" and "8%" set a rate. Anything else leaves Per at 0 and
            ' WPer empty, and a price then goes through either formula unchanged apart from
            ' rounding.
            If ComboBox30.Text = "10%" Then
                ' Per stays a Decimal so the rate is exact here. It becomes a Double only inside
                ' the price formulas below.
                Per = 0.1D
                ' WPer is the Decimal's text, such as "0.1" or "0.08", and goes into column 18.
                WPer = Per
            ElseIf ComboBox30.Text = "8%" Then
                Per = 0.08D
                WPer = Per
            End If

            Dim s25_WithTax As Decimal = Nothing
            Dim s25_WithTax2 As Decimal = Nothing
            ' WPrice is text, not a number, so the empty string can stand for "no price" in column
            ' 17.
            Dim WPrice As String = ""

            ' WPrice is computed only when a price was entered. The earlier pair check then
            ' ensures ComboBox30 has a text, though only "10%" and "8%" give a nonzero rate.
            If TextBox25.Text <> "" Then
                ' An empty Config1 is handled as tax-exclusive. Any Config1 value other than these
                ' two leaves s25_WithTax at 0, so WPrice is then written as 0.
                If Config1 = "税抜き" Or Config1 = "" Then
                    ' For a tax-exclusive entry, the result is the price plus the price times the
                    ' rate, worked out in Double and stored in a Decimal. For example, 200 at 10%
                    ' gives 220.
                    s25_WithTax = CDbl(TextBox25.Text) + CDbl(TextBox25.Text) * Convert.ToDouble(Per)
                ElseIf Config1 = "税込み" Then
                    ' For a tax-inclusive entry, the price is divided by one plus the rate. For
                    ' example, 200 at 10% gives 181.8181…, which the rounding below turns into
                    ' 181.82.
                    s25_WithTax = CDbl(TextBox25.Text) / Convert.ToDouble(Per + 1)
                End If

                ' WPrice is always the counterpart of the entered price. With Config1
                ' tax-exclusive, 1000 at 8% becomes 1080. With tax-inclusive, 1000 at 8% becomes
                ' 925.93, since 1000 / 1.08 = 925.9259…. Rounding is to two places, with halves
                ' going away from zero. TextBox25 itself is still written unchanged in column 11.
                s25_WithTax2 = Math.Round(s25_WithTax, 2, MidpointRounding.AwayFromZero)
                ' The rounded Decimal is turned into text, parsed as a Double, stored back into
                ' the Decimal, then turned into text and parsed again. For 105 at 10%
                ' tax-exclusive, the value that ends up in WPrice is 115.5.
                s25_WithTax2 = Double.Parse(s25_WithTax2)
                s25_WithTax2 = Decimal.Parse(s25_WithTax2)
                ' WPrice takes the Decimal's text form and goes into column 17, while the price as
                ' typed stays in column 11.
                WPrice = s25_WithTax2
            Else
                ' With no price entered, both WPrice and WPer stay empty, which leaves columns 17
                ' and 18 blank.
                WPrice = ""
            End If

            ' WInstruction is local and is rebuilt on every click from TextBox53 to TextBox59.
            Dim WInstruction As String = ""
            TextBox54.Text = Replace(TextBox54.Text, vbCrLf, "<br>")
            TextBox55.Text = Replace(TextBox55.Text, vbCrLf, "<br>")
            TextBox56.Text = Replace(TextBox56.Text, vbCrLf, "<br>")
            TextBox57.Text = Replace(TextBox57.Text, vbCrLf, "<br>")
            TextBox58.Text = Replace(TextBox58.Text, vbCrLf, "<br>")
            TextBox59.Text = Replace(TextBox59.Text, vbCrLf, "<br>")


            ' The seven steps are joined by "<>" with a trailing "<>", so splitting gives eight
            ' parts with the last one empty. This holds even when every step is blank, which gives
            ' "<><><><><><><>".
            WInstruction = TextBox53.Text & "<>" & TextBox54.Text & "<>" & TextBox55.Text & "<>" & TextBox56.Text & "<>" & TextBox57.Text & "<>" & TextBox58.Text & "<>" & TextBox59.Text & "<>"


            ' Append mode adds the line at the end and creates File2 when it does not exist yet,
            ' which is the case the ID2 = 1 branch above covers.
            FileOpen(2, File2, OpenMode.Append)
            ' Column order here is the record layout: 0 ID2, 1 name, 2–4 TextBox2–4, 5 Haigo, 6
            ' TextBox20, 7–9 TextBox22–24, 10 Haigo2, 11 the entered price, 12 PERORG, 13
            ' category, 14–15 TextBox50–51, 16 TextBox52, 17 WPrice, 18 WPer and 19 WInstruction.
            ' Seven empty columns follow, and the fixed text sits in column 27, for 28 columns in
            ' all. The ID lookup above reads column 0 of the last line, so the ID has to stay
            ' first.
            PrintLine(2, ID2 & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & Haigo & "," & _
                      TextBox20.Text & "," & TextBox22.Text & "," & TextBox23.Text & "," & TextBox24.Text & "," & Haigo2 & "," & TextBox25.Text & "," & _
                      PERORG & "," & ComboBox29.Text & "," & TextBox50.Text & "," & TextBox51.Text & "," & TextBox52.Text & "," & WPrice & "," & _
                      WPer & "," & WInstruction & "," & "," & "," & "," & "," & "," & "," & ",削除厳禁")

            ' "<br>" is turned back into CRLF so the boxes show the text as typed. This runs only
            ' once the line has been appended.
            TextBox3.Text = Replace(TextBox3.Text, "<br>", vbCrLf)
            ' PrintLine ended the record with a line break, so each successful click adds exactly
            ' one line. The next click's ID lookup then finds this product's ID as the first
            ' column of the last line.
            TextBox4.Text = Replace(TextBox4.Text, "<br>", vbCrLf)
            TextBox50.Text = Replace(TextBox50.Text, "<br>", vbCrLf)
            TextBox51.Text = Replace(TextBox51.Text, "<br>", vbCrLf)
            ' If the write throws, the Catch returns before these lines, and the boxes keep "<br>"
            ' in place of their line breaks. A "<br>" typed by the user is also turned into a line
            ' break here, just like one added above.
            TextBox54.Text = Replace(TextBox54.Text, "<br>", vbCrLf)
            TextBox55.Text = Replace(TextBox55.Text, "<br>", vbCrLf)
            TextBox56.Text = Replace(TextBox56.Text, "<br>", vbCrLf)
            TextBox57.Text = Replace(TextBox57.Text, "<br>", vbCrLf)
            TextBox58.Text = Replace(TextBox58.Text, "<br>", vbCrLf)
            TextBox59.Text = Replace(TextBox59.Text, "<br>", vbCrLf)
            ' The record has already been written at this point. A failing copy therefore leaves
            ' the product line in File2 while the success message is skipped. The target name is
            ' ID2 followed by TextBox24's text. An existing file with that name goes to the
            ' recycle bin first, because CopyFile without the overwrite argument throws when the
            ' target exists.
            If TextBox21.Text <> "" Then
                ' The image file name is ID2 followed directly by TextBox24's text, which is also
                ' column 9 of the record. For ID 43 and a TextBox24 text of "x", the file is
                ' ItemsImage\43x under Dir.
                If My.Computer.FileSystem.FileExists(Dir & "\ItemsImage\" & ID2 & TextBox24.Text) Then
                    ' OnlyErrorDialogs asks for no confirmation, and UICancelOption.DoNothing
                    ' means that cancelling an error dialog does not throw. In that case the old
                    ' file stays, and the CopyFile below throws because the target still exists.
                    My.Computer.FileSystem.DeleteFile(Dir & "\ItemsImage\" & ID2 & TextBox24.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                End If
                ' TextBox21 is used as the source path exactly as typed. If that file does not
                ' exist, CopyFile throws, the Catch shows the message, and the Finally still
                ' closes file number 2.
                My.Computer.FileSystem.CopyFile(TextBox21.Text, Dir & "\ItemsImage\" & ID2 & TextBox24.Text)
            End If

            ' The message appears only when the write and any image copy both finished without an
            ' exception.
            MsgBox("登録しました。", MsgBoxStyle.Information, "お知らせ")


        Catch ex As Exception
            ' The Return skips the list refresh below, so Form1 keeps showing its lists unchanged
            ' even when the line was already appended.
            MsgBox(ex.Message)
            Return
        Finally
            ' File number 2 is closed on success, on error, and after the Return in the Catch.
            FileClose(2)
        End Try

        ' This last block runs only after the success message. Its Catch has no Return because
        ' nothing follows it.
        Try
            ' ListBox1 is selected by value, so the new product is selected only if Item_Load
            ' fills ListBox1 with items in exactly this "ID,name" form; otherwise nothing is
            ' selected.
            Dim SelectedString2 As String = ID2 & "," & TextBox1.Text
            ' Every earlier Catch returns, so this refresh runs only after a successful write.
            Form1.ListBox3.Items.Clear()
            ' ListBox3 and ListBox5 on Form1 are emptied here before Item_Load is called. ListBox1
            ' is not cleared in this method.
            Form1.ListBox5.Items.Clear()
            Item_Load()
            Form1.ListBox1.SelectedItem = SelectedString2

        Catch ex As Exception
            ' An error here only shows a message. The product line and any image copy are already
            ' in place.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
