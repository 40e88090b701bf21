Imports System.IO.Compression
Imports System.IO

Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edits to one product. The method validates the form, then rebuilds the product's
    ''' line in File2 with the recipe rows, filling rows, image fields and derived price. It then
    ''' replaces the image and refreshes Form1. Every failed check shows a message and exits before
    ''' File2 is written.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '原価情報変更
        Try
            If TextBox1.Text = "" Then
                MsgBox("製品の名前は必ず入力してください。", , "お知らせ")
                ' Each check here ends the Sub through Exit Sub inside the Try, so the Catch never
                ' runs and the message just shown is the only one the user sees. Only an exact
                ' empty string is refused, so a name made only of spaces passes, because the
                ' comparison is against "" with no trimming.
                Exit Sub
            End If
            If ComboBox29.Text = "" Then
                MsgBox("製品の分類は必ず入力してください。", , "お知らせ")
                ' The category check comes after the name check, so when both are empty only the
                ' name message appears. Each click reports at most one problem. The category text
                ' is checked only for emptiness and is not among the texts given the character
                ' replacements below.
                Exit Sub
            End If
            ' And binds tighter than Or, so this reads as price without rate, or rate without
            ' price. Leaving both empty is allowed and leads to an empty derived price.
            If TextBox26.Text <> "" And ComboBox30.Text = "" Or TextBox26.Text = "" And ComboBox30.Text <> "" Then
                MsgBox("販売価格と税率はペアで入力してください。", , "お知らせ")
                ' These three checks run before the separator replacements, so a refusal here
                ' leaves every text box exactly as typed. Every later refusal in this Try sees the
                ' boxes already rewritten, because the replacements are assigned straight back to
                ' the controls.
                Exit Sub
            End If
            ' File2 is split on ",", recipe rows on "<>" and row fields on "#". These characters
            ' are swapped for their full-width forms in free text before any record is built.
            ' Otherwise one entry would split into extra fields and shift every later column. The
            ' replacement is written back into the text boxes, so the user sees it even if the
            ' save stops at a later check.
            TextBox1.Text = Replace(TextBox1.Text, ",", "，", , , CompareMethod.Binary)
            ' TextBox2, TextBox3 and TextBox4 are written as fields 2, 3 and 4 of the product
            ' record, so a comma left in any of them would push every later field one column to
            ' the right.
            TextBox2.Text = Replace(TextBox2.Text, ",", "，", , , CompareMethod.Binary)
            TextBox3.Text = Replace(TextBox3.Text, ",", "，", , , CompareMethod.Binary)
            TextBox4.Text = Replace(TextBox4.Text, ",", "，", , , CompareMethod.Binary)
            ' TextBox55 and TextBox56 become fields 14 and 15 of the record. Like TextBox3 and
            ' TextBox4, their line breaks are turned into "<br>" once the recipe rows have been
            ' built.
            TextBox55.Text = Replace(TextBox55.Text, ",", "，", , , CompareMethod.Binary)
            TextBox56.Text = Replace(TextBox56.Text, ",", "，", , , CompareMethod.Binary)
            ' TextBox58 through TextBox64 are the seven parts joined with "<>" into field 19. The
            ' "<>" swap below is what keeps those seven parts apart when that field is split
            ' again.
            TextBox58.Text = Replace(TextBox58.Text, ",", "，", , , CompareMethod.Binary)
            TextBox59.Text = Replace(TextBox59.Text, ",", "，", , , CompareMethod.Binary)
            TextBox60.Text = Replace(TextBox60.Text, ",", "，", , , CompareMethod.Binary)
            TextBox61.Text = Replace(TextBox61.Text, ",", "，", , , CompareMethod.Binary)
            TextBox62.Text = Replace(TextBox62.Text, ",", "，", , , CompareMethod.Binary)
            TextBox63.Text = Replace(TextBox63.Text, ",", "，", , , CompareMethod.Binary)
            TextBox64.Text = Replace(TextBox64.Text, ",", "，", , , CompareMethod.Binary)

            ' Only the two-character pair "<>" is replaced, so a lone "<" or ">" stays as typed.
            ' The comma, "<>" and "#" passes can run in any order with the same result, because
            ' none of the three patterns shares a character with another pattern or with any
            ' replacement.
            TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox2.Text = Replace(TextBox2.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox3.Text = Replace(TextBox3.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox4.Text = Replace(TextBox4.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox55.Text = Replace(TextBox55.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox56.Text = Replace(TextBox56.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox58.Text = Replace(TextBox58.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox59.Text = Replace(TextBox59.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox60.Text = Replace(TextBox60.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox61.Text = Replace(TextBox61.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox62.Text = Replace(TextBox62.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox63.Text = Replace(TextBox63.Text, "<>", "＜＞", , , CompareMethod.Binary)
            TextBox64.Text = Replace(TextBox64.Text, "<>", "＜＞", , , CompareMethod.Binary)
            ' The "#" swap is applied to every free-text field, including fields such as the name
            ' that are written outside any recipe row, so the stored text differs from what was
            ' typed wherever a "#" appeared.
            TextBox1.Text = Replace(TextBox1.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox2.Text = Replace(TextBox2.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox3.Text = Replace(TextBox3.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox4.Text = Replace(TextBox4.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox55.Text = Replace(TextBox55.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox56.Text = Replace(TextBox56.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox58.Text = Replace(TextBox58.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox59.Text = Replace(TextBox59.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox60.Text = Replace(TextBox60.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox61.Text = Replace(TextBox61.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox62.Text = Replace(TextBox62.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox63.Text = Replace(TextBox63.Text, "#", "＃", , , CompareMethod.Binary)
            TextBox64.Text = Replace(TextBox64.Text, "#", "＃", , , CompareMethod.Binary)

            ' HaigoKind text becomes the fourth "#" field of a recipe row, so it gets the same
            ' three replacements.
            HaigoKind1.Text = Replace(HaigoKind1.Text, ",", "，", , , CompareMethod.Binary)
            ' Each kind box is rewritten whether or not its row names a material. A kind on a row
            ' without a material is refused only later, after its text has already been changed
            ' here.
            HaigoKind2.Text = Replace(HaigoKind2.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind3.Text = Replace(HaigoKind3.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind4.Text = Replace(HaigoKind4.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind5.Text = Replace(HaigoKind5.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind6.Text = Replace(HaigoKind6.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind7.Text = Replace(HaigoKind7.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind8.Text = Replace(HaigoKind8.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind9.Text = Replace(HaigoKind9.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind10.Text = Replace(HaigoKind10.Text, ",", "，", , , CompareMethod.Binary)

            HaigoKind11.Text = Replace(HaigoKind11.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind12.Text = Replace(HaigoKind12.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind13.Text = Replace(HaigoKind13.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind14.Text = Replace(HaigoKind14.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind15.Text = Replace(HaigoKind15.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind16.Text = Replace(HaigoKind16.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind17.Text = Replace(HaigoKind17.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind18.Text = Replace(HaigoKind18.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind19.Text = Replace(HaigoKind19.Text, ",", "，", , , CompareMethod.Binary)
            HaigoKind20.Text = Replace(HaigoKind20.Text, ",", "，", , , CompareMethod.Binary)

            HaigoKind1.Text = Replace(HaigoKind1.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind2.Text = Replace(HaigoKind2.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind3.Text = Replace(HaigoKind3.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind4.Text = Replace(HaigoKind4.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind5.Text = Replace(HaigoKind5.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind6.Text = Replace(HaigoKind6.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind7.Text = Replace(HaigoKind7.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind8.Text = Replace(HaigoKind8.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind9.Text = Replace(HaigoKind9.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind10.Text = Replace(HaigoKind10.Text, "<>", "＜＞", , , CompareMethod.Binary)

            HaigoKind11.Text = Replace(HaigoKind11.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind12.Text = Replace(HaigoKind12.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind13.Text = Replace(HaigoKind13.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind14.Text = Replace(HaigoKind14.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind15.Text = Replace(HaigoKind15.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind16.Text = Replace(HaigoKind16.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind17.Text = Replace(HaigoKind17.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind18.Text = Replace(HaigoKind18.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind19.Text = Replace(HaigoKind19.Text, "<>", "＜＞", , , CompareMethod.Binary)
            HaigoKind20.Text = Replace(HaigoKind20.Text, "<>", "＜＞", , , CompareMethod.Binary)

            HaigoKind1.Text = Replace(HaigoKind1.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind2.Text = Replace(HaigoKind2.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind3.Text = Replace(HaigoKind3.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind4.Text = Replace(HaigoKind4.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind5.Text = Replace(HaigoKind5.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind6.Text = Replace(HaigoKind6.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind7.Text = Replace(HaigoKind7.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind8.Text = Replace(HaigoKind8.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind9.Text = Replace(HaigoKind9.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind10.Text = Replace(HaigoKind10.Text, "#", "＃", , , CompareMethod.Binary)

            HaigoKind11.Text = Replace(HaigoKind11.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind12.Text = Replace(HaigoKind12.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind13.Text = Replace(HaigoKind13.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind14.Text = Replace(HaigoKind14.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind15.Text = Replace(HaigoKind15.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind16.Text = Replace(HaigoKind16.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind17.Text = Replace(HaigoKind17.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind18.Text = Replace(HaigoKind18.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind19.Text = Replace(HaigoKind19.Text, "#", "＃", , , CompareMethod.Binary)
            HaigoKind20.Text = Replace(HaigoKind20.Text, "#", "＃", , , CompareMethod.Binary)
            ' NumericTexts joins every numeric field so one pass can reject any character other than a
            ' digit or a dot. Once dots are removed, "12.5" passes, while "-3", "1e3", "1,000" and
            ' spaces fail. Empty fields add nothing.
            Dim NumericTexts As String = ""
            ' NumericTexts is local to this click. It is scanned and then dropped, and its joined
            ' text is never written to File2.
            NumericTexts = NumericTexts & TextBox5.Text
            NumericTexts = NumericTexts & TextBox6.Text
            NumericTexts = NumericTexts & TextBox7.Text
            NumericTexts = NumericTexts & TextBox8.Text
            NumericTexts = NumericTexts & TextBox9.Text
            NumericTexts = NumericTexts & TextBox10.Text
            NumericTexts = NumericTexts & TextBox11.Text
            NumericTexts = NumericTexts & TextBox12.Text
            NumericTexts = NumericTexts & TextBox13.Text
            NumericTexts = NumericTexts & TextBox14.Text
            NumericTexts = NumericTexts & TextBox15.Text
            NumericTexts = NumericTexts & TextBox16.Text
            NumericTexts = NumericTexts & TextBox17.Text
            NumericTexts = NumericTexts & TextBox18.Text
            NumericTexts = NumericTexts & TextBox19.Text
            ' TextBox19_1 to TextBox19_5 are the amounts of the five extra recipe rows. They are
            ' gathered after TextBox19, in the same order the rows are later appended to Haigo.
            NumericTexts = NumericTexts & TextBox19_1.Text
            NumericTexts = NumericTexts & TextBox19_2.Text
            NumericTexts = NumericTexts & TextBox19_3.Text
            NumericTexts = NumericTexts & TextBox19_4.Text
            NumericTexts = NumericTexts & TextBox19_5.Text
            ' TextBox20 is the split weight, written as field 6, and TextBox26 is the entered
            ' price, written as field 11 and used for the derived price in field 17.
            NumericTexts = NumericTexts & TextBox20.Text
            NumericTexts = NumericTexts & TextBox26.Text
            ' TextBox27 to TextBox50 are the twelve filling rows, two boxes each. The odd-numbered
            ' box holds the amount and the even-numbered box holds the denominator, paired with
            ' ComboBox16 to ComboBox27 in order.
            NumericTexts = NumericTexts & TextBox27.Text
            NumericTexts = NumericTexts & TextBox28.Text
            NumericTexts = NumericTexts & TextBox29.Text
            NumericTexts = NumericTexts & TextBox30.Text
            NumericTexts = NumericTexts & TextBox31.Text
            NumericTexts = NumericTexts & TextBox32.Text
            NumericTexts = NumericTexts & TextBox33.Text
            NumericTexts = NumericTexts & TextBox34.Text
            NumericTexts = NumericTexts & TextBox35.Text
            NumericTexts = NumericTexts & TextBox36.Text
            NumericTexts = NumericTexts & TextBox37.Text
            NumericTexts = NumericTexts & TextBox38.Text
            NumericTexts = NumericTexts & TextBox39.Text
            NumericTexts = NumericTexts & TextBox40.Text
            NumericTexts = NumericTexts & TextBox41.Text
            NumericTexts = NumericTexts & TextBox42.Text
            NumericTexts = NumericTexts & TextBox43.Text
            NumericTexts = NumericTexts & TextBox44.Text
            NumericTexts = NumericTexts & TextBox45.Text
            NumericTexts = NumericTexts & TextBox46.Text
            NumericTexts = NumericTexts & TextBox47.Text
            NumericTexts = NumericTexts & TextBox48.Text
            NumericTexts = NumericTexts & TextBox49.Text
            NumericTexts = NumericTexts & TextBox50.Text
            ' TextBox57 is the finish ratio. It takes part in this scan and is later range-checked
            ' to 1 to 100 before being written as field 16.
            NumericTexts = NumericTexts & TextBox57.Text
            ' Dots are stripped before scanning, so a decimal such as "2.75" becomes "275" and
            ' passes. A text like "2.7a" still fails, because "a" survives the stripping.
            NumericTexts = Replace(NumericTexts, ".", "", , , CompareMethod.Binary)
            ' Because the full-width "．" is stripped as well, a full-width dot passes the scan.
            ' Whether such text converts is left to the IsNumeric and CDbl checks that follow.
            NumericTexts = Replace(NumericTexts, "．", "", , , CompareMethod.Binary)
            ' When every numeric field is empty, the scan is skipped; the required finish ratio is
            ' checked separately below.
            If NumericTexts <> "" Then
                ' Char.IsDigit accepts any Unicode decimal digit, not only 0 to 9. The IsNumeric
                ' chain below decides whether the text converts.
                For Each c As Char In NumericTexts.ToCharArray()
                    If Not Char.IsDigit(c) Then
                        ' One message covers every numeric field. The texts were joined before
                        ' scanning, so the loop cannot tell which box held the bad character, and
                        ' the message names none of them.
                        MessageBox.Show("配合量(%)などには0以上の数字以外は入力できません。また、分割重量、販売価格、仕上り重量比などには0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Next
            End If


            ' The ElseIf chain stops at the first non-numeric field and names only that value.
            ' Several dots, as in "1.2.3", pass the digit scan above and are caught here.
            If (TextBox5.Text <> "") And Not IsNumeric(TextBox5.Text) Then
                MessageBox.Show(TextBox5.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                ' After this exit the remaining fields are not examined, so a second bad value is
                ' reported only on a later click. The order of the chain matches the order in
                ' which NumericTexts was built.
                Exit Sub
            ElseIf TextBox6.Text <> "" And Not IsNumeric(TextBox6.Text) Then
                MessageBox.Show(TextBox6.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox7.Text <> "" And Not IsNumeric(TextBox7.Text) Then
                MessageBox.Show(TextBox7.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox8.Text <> "" And Not IsNumeric(TextBox8.Text) Then
                MessageBox.Show(TextBox8.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox9.Text <> "" And Not IsNumeric(TextBox9.Text) Then
                MessageBox.Show(TextBox9.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox10.Text <> "" And Not IsNumeric(TextBox10.Text) Then
                MessageBox.Show(TextBox10.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox11.Text <> "" And Not IsNumeric(TextBox11.Text) Then
                MessageBox.Show(TextBox11.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox12.Text <> "" And Not IsNumeric(TextBox12.Text) Then
                MessageBox.Show(TextBox12.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox13.Text <> "" And Not IsNumeric(TextBox13.Text) Then
                MessageBox.Show(TextBox13.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox14.Text <> "" And Not IsNumeric(TextBox14.Text) Then
                MessageBox.Show(TextBox14.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox15.Text <> "" And Not IsNumeric(TextBox15.Text) Then
                MessageBox.Show(TextBox15.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox16.Text <> "" And Not IsNumeric(TextBox16.Text) Then
                MessageBox.Show(TextBox16.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox17.Text <> "" And Not IsNumeric(TextBox17.Text) Then
                MessageBox.Show(TextBox17.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox18.Text <> "" And Not IsNumeric(TextBox18.Text) Then
                MessageBox.Show(TextBox18.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19.Text <> "" And Not IsNumeric(TextBox19.Text) Then
                MessageBox.Show(TextBox19.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19_1.Text <> "" And Not IsNumeric(TextBox19_1.Text) Then
                MessageBox.Show(TextBox19_1.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19_2.Text <> "" And Not IsNumeric(TextBox19_2.Text) Then
                MessageBox.Show(TextBox19_2.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19_3.Text <> "" And Not IsNumeric(TextBox19_3.Text) Then
                MessageBox.Show(TextBox19_3.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19_4.Text <> "" And Not IsNumeric(TextBox19_4.Text) Then
                MessageBox.Show(TextBox19_4.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox19_5.Text <> "" And Not IsNumeric(TextBox19_5.Text) Then
                MessageBox.Show(TextBox19_5.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox20.Text <> "" And Not IsNumeric(TextBox20.Text) Then
                MessageBox.Show(TextBox20.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox26.Text <> "" And Not IsNumeric(TextBox26.Text) Then
                MessageBox.Show(TextBox26.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox27.Text <> "" And Not IsNumeric(TextBox27.Text) Then
                MessageBox.Show(TextBox27.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox28.Text <> "" And Not IsNumeric(TextBox28.Text) Then
                MessageBox.Show(TextBox28.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox29.Text <> "" And Not IsNumeric(TextBox29.Text) Then
                MessageBox.Show(TextBox29.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox30.Text <> "" And Not IsNumeric(TextBox30.Text) Then
                MessageBox.Show(TextBox30.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox31.Text <> "" And Not IsNumeric(TextBox31.Text) Then
                MessageBox.Show(TextBox31.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox32.Text <> "" And Not IsNumeric(TextBox32.Text) Then
                MessageBox.Show(TextBox32.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox33.Text <> "" And Not IsNumeric(TextBox33.Text) Then
                MessageBox.Show(TextBox33.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox34.Text <> "" And Not IsNumeric(TextBox34.Text) Then
                MessageBox.Show(TextBox34.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox35.Text <> "" And Not IsNumeric(TextBox35.Text) Then
                MessageBox.Show(TextBox35.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox36.Text <> "" And Not IsNumeric(TextBox36.Text) Then
                MessageBox.Show(TextBox36.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox37.Text <> "" And Not IsNumeric(TextBox37.Text) Then
                MessageBox.Show(TextBox37.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox38.Text <> "" And Not IsNumeric(TextBox38.Text) Then
                MessageBox.Show(TextBox38.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox39.Text <> "" And Not IsNumeric(TextBox39.Text) Then
                MessageBox.Show(TextBox39.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox40.Text <> "" And Not IsNumeric(TextBox40.Text) Then
                MessageBox.Show(TextBox40.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox41.Text <> "" And Not IsNumeric(TextBox41.Text) Then
                MessageBox.Show(TextBox41.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox42.Text <> "" And Not IsNumeric(TextBox42.Text) Then
                MessageBox.Show(TextBox42.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox43.Text <> "" And Not IsNumeric(TextBox43.Text) Then
                MessageBox.Show(TextBox43.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox44.Text <> "" And Not IsNumeric(TextBox44.Text) Then
                MessageBox.Show(TextBox44.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox45.Text <> "" And Not IsNumeric(TextBox45.Text) Then
                MessageBox.Show(TextBox45.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox46.Text <> "" And Not IsNumeric(TextBox46.Text) Then
                MessageBox.Show(TextBox46.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox47.Text <> "" And Not IsNumeric(TextBox47.Text) Then
                MessageBox.Show(TextBox47.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox48.Text <> "" And Not IsNumeric(TextBox48.Text) Then
                MessageBox.Show(TextBox48.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox49.Text <> "" And Not IsNumeric(TextBox49.Text) Then
                MessageBox.Show(TextBox49.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox50.Text <> "" And Not IsNumeric(TextBox50.Text) Then
                MessageBox.Show(TextBox50.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox57.Text <> "" And Not IsNumeric(TextBox57.Text) Then
                MessageBox.Show(TextBox57.Text & "は、数字ではありません。", "お知らせ", MessageBoxButtons.OK)
                ' TextBox57 comes last in the chain. Its emptiness is handled separately just
                ' below, because every branch here skips empty text.
                Exit Sub


            End If
            ' The finish ratio is the one numeric field that must always be filled; the others may
            ' stay empty.
            If TextBox57.Text = "" Then
                MessageBox.Show("仕上り重量比は、必ず入力してください。", "お知らせ", MessageBoxButtons.OK)
                ' Exiting here means the range test in the Else branch is only reached with
                ' non-empty text. Empty text would fail to convert when compared with a number.
                Exit Sub
            Else
                ' The text is compared as a number here, which works because IsNumeric has already
                ' passed. "100" is accepted, while "0.5" and "100.1" are refused.
                If TextBox57.Text > 100 Or TextBox57.Text < 1 Then
                    ' Both bounds are inclusive, so 1 and 100 pass. For example, 0.99 fails the
                    ' lower bound and 100.5 fails the upper one.
                    MessageBox.Show("仕上り重量比は、1以上100以下の数字でなくてはなりません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox26.Text <> "" Then
                ' Only a value equal to zero is refused, so "0.00" fails too. The digit scan has
                ' already ruled out negatives.
                If TextBox26.Text = 0 Then
                    ' This comparison converts the text to a number, so "0" and "00" both reach
                    ' this message. Because this check comes first, the later price check with a
                    ' different message is only reached by a non-zero price.
                    MessageBox.Show("販売価格は、1以上の数字でなくてはなりません。", "お知らせ", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If


            ' The 20 recipe rows pair ComboBox1–15 and ComboBox15_1–15_5 with TextBox5–19 and
            ' TextBox19_1–19_5, in that order. A material without an amount, or an amount without
            ' a material, stops the save.
            If ComboBox1.Text <> "" And TextBox5.Text = "" Or ComboBox1.Text = "" And TextBox5.Text <> "" Then
                ' All 20 rows share this message, so it does not say which row is incomplete. Rows
                ' are checked from ComboBox1 onward, and the first incomplete row stops the save.
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Rows are independent. Row 2 may be filled while row 1 is empty; an empty row simply
            ' adds nothing to Haigo, so gaps between filled rows leave no trace in the record.
            If ComboBox2.Text <> "" And TextBox6.Text = "" Or ComboBox2.Text = "" And TextBox6.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox3.Text <> "" And TextBox7.Text = "" Or ComboBox3.Text = "" And TextBox7.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox4.Text <> "" And TextBox8.Text = "" Or ComboBox4.Text = "" And TextBox8.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox5.Text <> "" And TextBox9.Text = "" Or ComboBox5.Text = "" And TextBox9.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox6.Text <> "" And TextBox10.Text = "" Or ComboBox6.Text = "" And TextBox10.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox7.Text <> "" And TextBox11.Text = "" Or ComboBox7.Text = "" And TextBox11.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox8.Text <> "" And TextBox12.Text = "" Or ComboBox8.Text = "" And TextBox12.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox9.Text <> "" And TextBox13.Text = "" Or ComboBox9.Text = "" And TextBox13.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox10.Text <> "" And TextBox14.Text = "" Or ComboBox10.Text = "" And TextBox14.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox11.Text <> "" And TextBox15.Text = "" Or ComboBox11.Text = "" And TextBox15.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox12.Text <> "" And TextBox16.Text = "" Or ComboBox12.Text = "" And TextBox16.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox13.Text <> "" And TextBox17.Text = "" Or ComboBox13.Text = "" And TextBox17.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox14.Text <> "" And TextBox18.Text = "" Or ComboBox14.Text = "" And TextBox18.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15.Text <> "" And TextBox19.Text = "" Or ComboBox15.Text = "" And TextBox19.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The extra rows ComboBox15_1 to ComboBox15_5 are checked after ComboBox15, matching
            ' the order in which their rows are appended to Haigo.
            If ComboBox15_1.Text <> "" And TextBox19_1.Text = "" Or ComboBox15_1.Text = "" And TextBox19_1.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_2.Text <> "" And TextBox19_2.Text = "" Or ComboBox15_2.Text = "" And TextBox19_2.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_3.Text <> "" And TextBox19_3.Text = "" Or ComboBox15_3.Text = "" And TextBox19_3.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_4.Text <> "" And TextBox19_4.Text = "" Or ComboBox15_4.Text = "" And TextBox19_4.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_5.Text <> "" And TextBox19_5.Text = "" Or ComboBox15_5.Text = "" And TextBox19_5.Text <> "" Then
                MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' HaigoKind16–20 belong to ComboBox15_1–15_5. A kind may only be given on a row that
            ' names a material; a row with a material but no kind is allowed.
            If ComboBox1.Text = "" And HaigoKind1.Text <> "" Then
                ' Together with the pair check above, this means a kind can only be stored on a
                ' row with both a material and an amount. A material without an amount has already
                ' been refused, so only the empty-material case needs checking here.
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                ' Like the pair checks, these run from row 1 to row 20 and stop at the first row
                ' that has a kind but no material.
                Exit Sub
            End If
            If ComboBox2.Text = "" And HaigoKind2.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox3.Text = "" And HaigoKind3.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox4.Text = "" And HaigoKind4.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox5.Text = "" And HaigoKind5.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox6.Text = "" And HaigoKind6.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox7.Text = "" And HaigoKind7.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox8.Text = "" And HaigoKind8.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox9.Text = "" And HaigoKind9.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox10.Text = "" And HaigoKind10.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox11.Text = "" And HaigoKind11.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox12.Text = "" And HaigoKind12.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox13.Text = "" And HaigoKind13.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox14.Text = "" And HaigoKind14.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15.Text = "" And HaigoKind15.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' From here the kind boxes are compared with ComboBox15_1 to ComboBox15_5, not with
            ' ComboBox16 onward, which belong to the filling rows and have no kind box.
            If ComboBox15_1.Text = "" And HaigoKind16.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_2.Text = "" And HaigoKind17.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_3.Text = "" And HaigoKind18.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_4.Text = "" And HaigoKind19.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15_5.Text = "" And HaigoKind20.Text <> "" Then
                MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に生地
            If (ComboBox16.Text <> "" And TextBox27.Text <> "" And TextBox28.Text <> "") Or (ComboBox16.Text = "" And TextBox27.Text = "" And TextBox28.Text = "") Then
            Else
                ' Each filling row needs its material, amount and second number all filled or all
                ' empty. A partly filled row would leave a gap in the eight-field row written
                ' below.
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                ' The filling rows are checked from ComboBox16 to ComboBox27, so the first partly
                ' filled row is the one that stops the save. A row with only a material, only an
                ' amount, or only a denominator is refused.
                Exit Sub
            End If
            '配合に簿脱
            If (ComboBox17.Text <> "" And TextBox29.Text <> "" And TextBox30.Text <> "") Or (ComboBox17.Text = "" And TextBox29.Text = "" And TextBox30.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に10
            If (ComboBox18.Text <> "" And TextBox31.Text <> "" And TextBox32.Text <> "") Or (ComboBox18.Text = "" And TextBox31.Text = "" And TextBox32.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に11
            If (ComboBox19.Text <> "" And TextBox33.Text <> "" And TextBox34.Text <> "") Or (ComboBox19.Text = "" And TextBox33.Text = "" And TextBox34.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に12
            If (ComboBox20.Text <> "" And TextBox35.Text <> "" And TextBox36.Text <> "") Or (ComboBox20.Text = "" And TextBox35.Text = "" And TextBox36.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に13
            If (ComboBox21.Text <> "" And TextBox37.Text <> "" And TextBox38.Text <> "") Or (ComboBox21.Text = "" And TextBox37.Text = "" And TextBox38.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に14
            If (ComboBox22.Text <> "" And TextBox39.Text <> "" And TextBox40.Text <> "") Or (ComboBox22.Text = "" And TextBox39.Text = "" And TextBox40.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に15
            If (ComboBox23.Text <> "" And TextBox41.Text <> "" And TextBox42.Text <> "") Or (ComboBox23.Text = "" And TextBox41.Text = "" And TextBox42.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に16
            If (ComboBox24.Text <> "" And TextBox43.Text <> "" And TextBox44.Text <> "") Or (ComboBox24.Text = "" And TextBox43.Text = "" And TextBox44.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に17
            If (ComboBox25.Text <> "" And TextBox45.Text <> "" And TextBox46.Text <> "") Or (ComboBox25.Text = "" And TextBox45.Text = "" And TextBox46.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に18
            If (ComboBox26.Text <> "" And TextBox47.Text <> "" And TextBox48.Text <> "") Or (ComboBox26.Text = "" And TextBox47.Text = "" And TextBox48.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            '配合に19
            If (ComboBox27.Text <> "" And TextBox49.Text <> "" And TextBox50.Text <> "") Or (ComboBox27.Text = "" And TextBox49.Text = "" And TextBox50.Text = "") Then
            Else
                MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", MessageBoxButtons.OK)
                ' ComboBox27 with TextBox49 and TextBox50 is the last of the twelve filling rows.
                Exit Sub
            End If

            ' Split weight and price must not be zero. The comparison converts the text, so "0.0"
            ' is refused as well.
            If TextBox20.Text <> "" AndAlso TextBox20.Text = CDbl("0") Then
                ' AndAlso skips the comparison for empty text. Comparing "" with a number would
                ' force a conversion that raises.
                MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                ' Any positive split weight passes, because no upper bound is applied to
                ' TextBox20.
                Exit Sub
            End If
            If TextBox26.Text <> "" AndAlso TextBox26.Text = CDbl("0") Then
                MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The second number of each filling row (TextBox28, 30 … 50) is refused at zero, since
            ' the message names it as a denominator (分母). It is written as the fourth field of
            ' that row.
            If TextBox28.Text <> "" AndAlso TextBox28.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                ' Only a value equal to zero is refused, so a denominator such as 0.001 passes. An
                ' empty denominator is allowed only on a row whose material and amount are also
                ' empty, which the filling-row check above already guarantees.
                Exit Sub
            End If
            If TextBox30.Text <> "" AndAlso TextBox30.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox32.Text <> "" AndAlso TextBox32.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox34.Text <> "" AndAlso TextBox34.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox36.Text <> "" AndAlso TextBox36.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox38.Text <> "" AndAlso TextBox38.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox40.Text <> "" AndAlso TextBox40.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox42.Text <> "" AndAlso TextBox42.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox44.Text <> "" AndAlso TextBox44.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox46.Text <> "" AndAlso TextBox46.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox48.Text <> "" AndAlso TextBox48.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' All twelve denominators are checked, and AndAlso turns each check into a no-op for
            ' an empty box, so empty filling rows never reach the conversion.
            If TextBox50.Text <> "" AndAlso TextBox50.Text = CDbl("0") Then
                MessageBox.Show("分母に0は入力できません", "お知らせ", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Each CDbl result is discarded. The call is there so that any text CDbl cannot
            ' convert raises and is reported by the Catch below before anything on disk changes.
            If TextBox5.Text <> "" Then
                ' pk is declared inside each If block, so each block gets its own variable and
                ' none of them outlives its check.
                Dim pk As Double = CDbl(TextBox5.Text)
            End If
            If TextBox6.Text <> "" Then
                Dim pk As Double = CDbl(TextBox6.Text)
            End If
            If TextBox7.Text <> "" Then
                Dim pk As Double = CDbl(TextBox7.Text)
            End If
            If TextBox8.Text <> "" Then
                Dim pk As Double = CDbl(TextBox8.Text)
            End If
            If TextBox9.Text <> "" Then
                Dim pk As Double = CDbl(TextBox9.Text)
            End If
            If TextBox10.Text <> "" Then
                Dim pk As Double = CDbl(TextBox10.Text)
            End If
            If TextBox11.Text <> "" Then
                Dim pk As Double = CDbl(TextBox11.Text)
            End If
            If TextBox12.Text <> "" Then
                Dim pk As Double = CDbl(TextBox12.Text)
            End If
            If TextBox13.Text <> "" Then
                Dim pk As Double = CDbl(TextBox13.Text)
            End If
            If TextBox14.Text <> "" Then
                Dim pk As Double = CDbl(TextBox14.Text)
            End If
            If TextBox15.Text <> "" Then
                Dim pk As Double = CDbl(TextBox15.Text)
            End If
            If TextBox16.Text <> "" Then
                Dim pk As Double = CDbl(TextBox16.Text)
            End If
            If TextBox17.Text <> "" Then
                Dim pk As Double = CDbl(TextBox17.Text)
            End If
            If TextBox18.Text <> "" Then
                Dim pk As Double = CDbl(TextBox18.Text)
            End If
            If TextBox19.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19.Text)
            End If
            If TextBox19_1.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19_1.Text)
            End If
            If TextBox19_2.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19_2.Text)
            End If
            If TextBox19_3.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19_3.Text)
            End If
            If TextBox19_4.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19_4.Text)
            End If
            If TextBox19_5.Text <> "" Then
                Dim pk As Double = CDbl(TextBox19_5.Text)
            End If
            ' The price in TextBox26 is converted here and again by CDbl when the derived price is
            ' computed, so both places accept the same texts.
            If TextBox20.Text <> "" Then
                Dim pk As Double = CDbl(TextBox20.Text)
            End If
            If TextBox26.Text <> "" Then
                Dim pk As Double = CDbl(TextBox26.Text)
            End If
            ' The filling amounts and denominators are converted only as a check. File2 receives
            ' the original text of each box, not these Double values.
            If TextBox27.Text <> "" Then
                Dim pk As Double = CDbl(TextBox27.Text)
            End If
            If TextBox28.Text <> "" Then
                Dim pk As Double = CDbl(TextBox28.Text)
            End If
            If TextBox29.Text <> "" Then
                Dim pk As Double = CDbl(TextBox29.Text)
            End If
            If TextBox30.Text <> "" Then
                Dim pk As Double = CDbl(TextBox30.Text)
            End If
            If TextBox31.Text <> "" Then
                Dim pk As Double = CDbl(TextBox31.Text)
            End If
            If TextBox32.Text <> "" Then
                Dim pk As Double = CDbl(TextBox32.Text)
            End If
            If TextBox33.Text <> "" Then
                Dim pk As Double = CDbl(TextBox33.Text)
            End If
            If TextBox34.Text <> "" Then
                Dim pk As Double = CDbl(TextBox34.Text)
            End If
            If TextBox35.Text <> "" Then
                Dim pk As Double = CDbl(TextBox35.Text)
            End If
            If TextBox36.Text <> "" Then
                Dim pk As Double = CDbl(TextBox36.Text)
            End If
            If TextBox37.Text <> "" Then
                Dim pk As Double = CDbl(TextBox37.Text)
            End If
            If TextBox38.Text <> "" Then
                Dim pk As Double = CDbl(TextBox38.Text)
            End If
            If TextBox39.Text <> "" Then
                Dim pk As Double = CDbl(TextBox39.Text)
            End If
            If TextBox40.Text <> "" Then
                Dim pk As Double = CDbl(TextBox40.Text)
            End If
            If TextBox41.Text <> "" Then
                Dim pk As Double = CDbl(TextBox41.Text)
            End If
            If TextBox42.Text <> "" Then
                Dim pk As Double = CDbl(TextBox42.Text)
            End If
            If TextBox43.Text <> "" Then
                Dim pk As Double = CDbl(TextBox43.Text)
            End If
            If TextBox44.Text <> "" Then
                Dim pk As Double = CDbl(TextBox44.Text)
            End If
            If TextBox45.Text <> "" Then
                Dim pk As Double = CDbl(TextBox45.Text)
            End If
            If TextBox46.Text <> "" Then
                Dim pk As Double = CDbl(TextBox46.Text)
            End If
            If TextBox47.Text <> "" Then
                Dim pk As Double = CDbl(TextBox47.Text)
            End If
            If TextBox48.Text <> "" Then
                Dim pk As Double = CDbl(TextBox48.Text)
            End If
            If TextBox49.Text <> "" Then
                Dim pk As Double = CDbl(TextBox49.Text)
            End If
            If TextBox50.Text <> "" Then
                Dim pk As Double = CDbl(TextBox50.Text)
            End If

        Catch ex As Exception
            ' Any exception from the checks shows its message and ends the Sub before File2 is
            ' read or written.
            MsgBox(ex.Message)
            ' Exiting from this Catch leaves File2 and the image folder untouched. The text boxes
            ' keep any separator characters that were already swapped.
            Exit Sub
        End Try
        ' The image paths used below all sit under Dir\ItemsImage.
        If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
            ' Creating Dir when it is missing lets the image steps below build paths beneath it
            ' without a prior check of their own.
            My.Computer.FileSystem.CreateDirectory(Dir)
        End If
        ' NewItemsData collects the complete new content of File2. Atta is set to "a" once the
        ' product id is found.
        NewItemsData = ""
        ' Atta and NewItemsData are not locals, so they are reset on each click. Leftover values
        ' from an earlier save would otherwise mark the product as found or prepend old records to
        ' the new file content.
        Atta = ""
        'ここからチェック
        If My.Computer.FileSystem.FileExists(File2) = True Then
            ' This first pass only confirms that the product still exists; the record itself is
            ' not kept, so File2 is read again in full below. If File2 is missing, this check is
            ' skipped and the save continues until the later FileOpen for input raises and its
            ' Catch ends the save.
            Try
                ' File numbers 1, 2 and 3 are each used by one block and closed in its Finally, so
                ' no handle stays open into the next block.
                FileOpen(3, File2, OpenMode.Input)
                ' EOF is tested before each read, so an empty File2 leaves Atta empty and the save
                ' stops with the already-deleted message.
                Do Until EOF(3)
                    ' Split(…)(0) takes the text before the first comma. A blank line yields an
                    ' empty id, which matches only when TextBox21 is empty.
                    PreStrBuff = LineInput(3)
                    ' The loop reads to the end even after a match; Atta only records that one was
                    ' found.
                    If Split(PreStrBuff, ",")(0) = TextBox21.Text Then
                        Atta = "a"
                    End If
                Loop
                ' Atta is compared with the text "a" rather than tested as a flag, so any other
                ' value, including the "" set above, counts as not found.
                If Atta <> "a" Then
                    ' The id in TextBox21 was not the first field of any line, so there is no
                    ' record left to replace and nothing is rewritten.
                    MsgBox("処理しようとしているデータはすでに削除されています。", , "お知らせ")
                    ' Exit Sub inside the Try still runs the Finally, so file number 3 is always
                    ' closed.
                    Exit Sub
                End If
            Catch ex As Exception
                ' A read error shows its message and stops the save before any record is rebuilt.
                ' The Finally still closes file number 3.
                MsgBox(ex.Message)
                Exit Sub
            Finally
                FileClose(3)
            End Try

        End If

        ' This block only builds strings in memory and touches no file, so an error here leaves
        ' File2 and the image folder unchanged.
        Try
            ' todata is shared by the recipe rows and the filling rows. Each row overwrites it
            ' with a fresh Split result before reading it, so no value carries over from the
            ' previous row.
            Dim todata() As String
            ' ExtraComboParts serves the five extra recipe rows in the same way that todata serves
            ' the others.
            Dim ExtraComboParts() As String
            ' Haigo is not a local, so it is cleared first to keep rows from an earlier click out
            ' of this record.
            Haigo = ""
            If ComboBox1.Text <> "" Then
                ' Split on "," gives the code in element 0 and the name in element 1. Any further
                ' commas in the ComboBox text produce more elements, which are ignored.
                todata = Split(ComboBox1.Text, ",")
                ' ComboBox text has the form "code,name". For codes containing "J", the last
                ' JikaAddWord.Length characters of the name are cut off without checking that they
                ' match JikaAddWord. For example, with a 4-character JikaAddWord, a 10-character
                ' name keeps its first 6. A name shorter than JikaAddWord, or text with no comma,
                ' raises, and the Catch below ends the save.
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length,
                        JikaAddWord.Length)
                End If
                ' Each recipe row is eight "#"-terminated fields: code, name, amount and kind,
                ' then four empty ones. Rows after the first are prefixed with "<>".
                Haigo = Haigo & todata(0) & "#" & todata(1) & "#" & TextBox5.Text & "#" & HaigoKind1.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            ' From row 2 on, every row is prefixed with "<>" whether or not an earlier row was
            ' written. This is why a leading separator can appear when ComboBox1 is empty.
            If ComboBox2.Text <> "" Then
                todata = Split(ComboBox2.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' The amount is stored as the text the user typed, not as the converted number, so
                ' "5.0" and "5" are kept exactly as written.
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox6.Text & "#" & HaigoKind2.Text & "#" &
                        "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            ' Rows 3 to 15 repeat row 2's pattern with the next ComboBox, amount box and HaigoKind
            ' box in step.
            If ComboBox3.Text <> "" Then
                todata = Split(ComboBox3.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox7.Text & "#" & HaigoKind3.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox4.Text <> "" Then
                todata = Split(ComboBox4.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox8.Text & "#" & HaigoKind4.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox5.Text <> "" Then
                todata = Split(ComboBox5.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox9.Text & "#" & HaigoKind5.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox6.Text <> "" Then
                todata = Split(ComboBox6.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox10.Text & "#" & HaigoKind6.Text & "#" &
                        "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox7.Text <> "" Then
                todata = Split(ComboBox7.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox11.Text & "#" & HaigoKind7.Text & "#" &
                        "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox8.Text <> "" Then
                todata = Split(ComboBox8.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox12.Text & "#" & HaigoKind8.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox9.Text <> "" Then
                todata = Split(ComboBox9.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox13.Text & "#" & HaigoKind9.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox10.Text <> "" Then
                todata = Split(ComboBox10.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox14.Text & "#" & HaigoKind10.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox11.Text <> "" Then
                todata = Split(ComboBox11.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox15.Text & "#" & HaigoKind11.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox12.Text <> "" Then
                todata = Split(ComboBox12.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox16.Text & "#" & HaigoKind12.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox13.Text <> "" Then
                todata = Split(ComboBox13.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox17.Text & "#" & HaigoKind13.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox14.Text <> "" Then
                todata = Split(ComboBox14.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox18.Text & "#" & HaigoKind14.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox15.Text <> "" Then
                todata = Split(ComboBox15.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox19.Text & "#" & HaigoKind15.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            ' The extra rows use ExtraComboParts but otherwise build the same eight-field row as
            ' ComboBox1 to ComboBox15, with the same "J" trimming of the name.
            If ComboBox15_1.Text <> "" Then
                ExtraComboParts = Split(ComboBox15_1.Text, ",")
                If ExtraComboParts(0).Contains("J") Then
                    ExtraComboParts(1) = ExtraComboParts(1).Remove(ExtraComboParts(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & ExtraComboParts(0) & "#" & ExtraComboParts(1) & "#" & TextBox19_1.Text & "#" & HaigoKind16.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox15_2.Text <> "" Then
                ExtraComboParts = Split(ComboBox15_2.Text, ",")
                If ExtraComboParts(0).Contains("J") Then
                    ExtraComboParts(1) = ExtraComboParts(1).Remove(ExtraComboParts(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & ExtraComboParts(0) & "#" & ExtraComboParts(1) & "#" & TextBox19_2.Text & "#" & HaigoKind17.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox15_3.Text <> "" Then
                ExtraComboParts = Split(ComboBox15_3.Text, ",")
                If ExtraComboParts(0).Contains("J") Then
                    ExtraComboParts(1) = ExtraComboParts(1).Remove(ExtraComboParts(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & ExtraComboParts(0) & "#" & ExtraComboParts(1) & "#" & TextBox19_3.Text & "#" & HaigoKind18.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox15_4.Text <> "" Then
                ExtraComboParts = Split(ComboBox15_4.Text, ",")
                If ExtraComboParts(0).Contains("J") Then
                    ExtraComboParts(1) = ExtraComboParts(1).Remove(ExtraComboParts(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & ExtraComboParts(0) & "#" & ExtraComboParts(1) & "#" & TextBox19_4.Text & "#" & HaigoKind19.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox15_5.Text <> "" Then
                ExtraComboParts = Split(ComboBox15_5.Text, ",")
                If ExtraComboParts(0).Contains("J") Then
                    ExtraComboParts(1) = ExtraComboParts(1).Remove(ExtraComboParts(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' HaigoKind20 supplies the kind for this last recipe row, so Haigo now holds
                ' between zero and twenty rows.
                Haigo = Haigo & "<>" & ExtraComboParts(0) & "#" & ExtraComboParts(1) & "#" & TextBox19_5.Text & "#" & HaigoKind20.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If

            ' Only the recipe rows are required. The filling rows may all be empty, which leaves
            ' Haigo2 empty.
            If Haigo = "" Then
                ' Haigo is empty only when every recipe ComboBox is empty. Because the pair check
                ' already refused amounts without materials, reaching this point means no recipe
                ' row was filled at all.
                MsgBox("配合(生地)の材料がひとつも入力されていません。" & vbCrLf & vbCrLf &
                       "配合(生地)の材料は、ひとつ以上入力されていないと、製品の登録はできません。" &
                       "配合(フィリング等)は、ひとつも入力されていなくても製品を登録できます", , "お知らせ")
                ' This exit comes after the existence check but before File2 is opened for
                ' rewriting, so the file keeps its old content.
                Exit Sub
            End If
            ' LineInput reads one line per record, so line breaks in multi-line text are stored as
            ' "<br>". The form text is turned back after the read loop. The inserted "<br>" holds
            ' no "<>" pair, so it cannot be taken for a row separator.
            TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
            ' These four boxes are the multi-line texts written as fields 3, 4, 14 and 15. Their
            ' "<br>" marks are turned back into line breaks only after the read loop finishes
            ' without error.
            TextBox4.Text = Replace(TextBox4.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
            TextBox55.Text = Replace(TextBox55.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
            TextBox56.Text = Replace(TextBox56.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
            ' When ComboBox1 is empty, the first row written starts with "<>". Removing that
            ' prefix keeps the list from beginning with an empty row. For example, with only rows
            ' 2 and 3 filled, "<>A#…<>B#…" becomes "A#…<>B#…".
            If Haigo <> "" AndAlso Haigo.Substring(0, 2) = "<>" Then
                ' Substring(0, 2) needs at least two characters. Any non-empty Haigo holds a full
                ' eight-field row, so it always has them.
                Haigo = Haigo.Remove(0, 2)

            End If

            ' Haigo2 collects the filling rows in the same shape as Haigo and ends up as field 10
            ' of the record. It is not a local, so it is cleared here.
            Haigo2 = ""
            ' The first filling row has no "<>" prefix, just like row 1 of Haigo.
            If ComboBox16.Text <> "" Then
                ' Filling materials get the same "J" name trimming as recipe materials, so their
                ' ComboBox text must also have the "code,name" form.
                todata = Split(ComboBox16.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Filling rows use the same eight-field shape, with the amount in the third field
                ' and the denominator in the fourth.
                Haigo2 = Haigo2 & todata(0) & "#" & todata(1) & "#" & TextBox27.Text & "#" & TextBox28.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If

            If ComboBox17.Text <> "" Then
                todata = Split(ComboBox17.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox29.Text & "#" & TextBox30.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox18.Text <> "" Then
                todata = Split(ComboBox18.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox31.Text & "#" & TextBox32.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox19.Text <> "" Then
                todata = Split(ComboBox19.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox33.Text & "#" & TextBox34.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox20.Text <> "" Then
                todata = Split(ComboBox20.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox35.Text & "#" & TextBox36.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox21.Text <> "" Then
                todata = Split(ComboBox21.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox37.Text & "#" & TextBox38.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox22.Text <> "" Then
                todata = Split(ComboBox22.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox39.Text & "#" & TextBox40.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox23.Text <> "" Then
                todata = Split(ComboBox23.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox41.Text & "#" & TextBox42.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox24.Text <> "" Then
                todata = Split(ComboBox24.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox43.Text & "#" & TextBox44.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox25.Text <> "" Then
                todata = Split(ComboBox25.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox45.Text & "#" & TextBox46.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox26.Text <> "" Then
                todata = Split(ComboBox26.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox47.Text & "#" & TextBox48.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If
            If ComboBox27.Text <> "" Then
                todata = Split(ComboBox27.Text, ",")
                If todata(0).Contains("J") Then
                    todata(1) = todata(1).Remove(todata(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' ComboBox27 is the twelfth and last filling row, so Haigo2 holds at most twelve
                ' rows.
                Haigo2 = Haigo2 & "<>" & todata(0) & "#" & todata(1) & "#" & TextBox49.Text & "#" & TextBox50.Text & "#" & "" & "#" & "" & "#" & "" & "#" & "" & "#"
            End If

            ' The same leading "<>" is removed when ComboBox16 is empty but later filling rows are
            ' filled.
            If Haigo2 <> "" AndAlso Haigo2.Substring(0, 2) = "<>" Then
                Haigo2 = Haigo2.Remove(0, 2)

            End If
        Catch ex As Exception
            ' A malformed ComboBox text ends the save here, before File2 is opened.
            MsgBox(ex.Message)
            ' Like the previous Catch, this leaves File2 and the image folder untouched.
            Exit Sub
        End Try


        ' PERORG is set once, outside the record loop, so every matching line receives the same
        ' marker.
        Try
            ' PERORG is "%" or "g" from the radio buttons, and empty when neither is checked. It
            ' goes into field 12.
            If RadioButton1.Checked = True Then
                PERORG = "%"
            ElseIf RadioButton2.Checked = True Then
                PERORG = "g"
            Else
                ' PERORG is not a local. Clearing it here keeps a value from an earlier click from
                ' being written when neither button is checked.
                PERORG = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' This block rebuilds every record of File2 in NewItemsData. The image files for the
        ' matching product are recycled and copied inside it, before File2 itself is rewritten in
        ' the next block.
        Try
            ' DATAARY holds the fields of the current line and is replaced on every iteration, so
            ' fields from one line never reach the next.
            Dim DATAARY() As String
            ' ImageWidthText, ImageHeightText and ImageExtText become fields 7, 8 and 9 of the
            ' edited record.
            Dim ImageWidthText As String
            Dim ImageHeightText As String
            Dim ImageExtText As String
            ' zei holds the tax rate as a fraction: 0.1, 0.08, or 0 when no listed rate is chosen.
            Dim zei As Decimal
            ' newshouhizeiritsu becomes field 18 and stays empty when no listed rate is chosen.
            Dim newshouhizeiritsu As String
            Dim DerivedPrice As Decimal
            Dim RoundedPrice As Decimal
            Dim DerivedPriceText As String
            Dim FoodLabel As String
            ' The whole of File2 is read into NewItemsData first, because the rewrite below
            ' replaces the file with NewItemsData and needs every unchanged record.
            FileOpen(1, File2, OpenMode.Input)
            ' LineInput returns each line without its line ending. Records are joined again with
            ' vbCrLf as they are appended to NewItemsData.
            Do Until EOF(1)
                StrBuff = LineInput(1)
                ' Records are split on every ",". This is why commas typed into free text are
                ' swapped for "，" before any record is built.
                DATAARY = Split(StrBuff, ",")
                ' Every line whose first field equals TextBox21 is replaced, so duplicated ids
                ' would all receive the same new content.
                If DATAARY(0) = TextBox21.Text Then
                    '画像処理
                    If TextBox25.Text <> "" Then
                        ' TextBox25 holds the path of a newly chosen image. When it is set,
                        ' TextBox22–24 replace the stored fields 7–9.
                        ImageWidthText = TextBox22.Text
                        ' TextBox22 to TextBox24 go to fields 7 to 9 in that order. TextBox24 is
                        ' also the suffix appended to the id to name the copied image file.
                        ImageHeightText = TextBox23.Text
                        ImageExtText = TextBox24.Text
                    Else
                        ' Without a new image, fields 7–9 are copied from the stored record, so
                        ' the stored image name stays as it was.
                        ImageWidthText = DATAARY(7)
                        ImageHeightText = DATAARY(8)
                        ' DATAARY(9) is also the suffix used to find the stored image file in the
                        ' delete step below. A matching line with fewer than ten fields raises
                        ' here and ends the save before File2 is rewritten.
                        ImageExtText = DATAARY(9)
                    End If

                    'compoのpictureが空白だったら処理した后1をディレクトリと比較、合った場合削除
                    If PictureBox1.Image Is Nothing Then
                        ' With no picture shown, the stored image file is sent to the recycle bin
                        ' and fields 7–9 are cleared. That file is named with the id followed by
                        ' field 9, under Dir\ItemsImage. If the file is already gone, the fields
                        ' keep their old values. UICancelOption.DoNothing keeps a cancelled delete
                        ' from raising.
                        If My.Computer.FileSystem.FileExists(Dir & "\ItemsImage\" & DATAARY(0) & DATAARY(9)) Then
                            ' The delete uses the stored suffix from DATAARY(9), not TextBox24, so
                            ' it removes the file that File2 recorded before this edit.
                            My.Computer.FileSystem.DeleteFile(Dir & "\ItemsImage\" & DATAARY(0) & DATAARY(9),
                                Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin,
                                Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                            ' Clearing these after a delete replaces both the stored values and
                            ' any TextBox22 to TextBox24 values chosen above, so fields 7 to 9 of
                            ' this record are written empty.
                            ImageWidthText = ""
                            ImageHeightText = ""
                            ImageExtText = ""
                        End If
                    End If
                    'compoのpictureに入っていたら
                    If TextBox25.Text <> "" Then
                        ' CopyFile without the overwrite flag raises when the target exists, so a
                        ' file with the same name is recycled first. The file at TextBox25 is
                        ' copied, not moved.
                        If My.Computer.FileSystem.FileExists(Dir & "\ItemsImage\" & DATAARY(0) & TextBox24.Text) Then
                            ' The target name joins the id with TextBox24, the same id-plus-suffix
                            ' form used to find the stored image in the delete step above.
                            My.Computer.FileSystem.DeleteFile(Dir & "\ItemsImage\" & DATAARY(0) & TextBox24.Text,
                                Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin,
                                Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        End If
                        ' A failure here, such as a missing source file, raises into the Catch
                        ' below and ends the save with File2 unchanged.
                        My.Computer.FileSystem.CopyFile(TextBox25.Text,
                            Dir & "\ItemsImage\" & DATAARY(0) & TextBox24.Text)

                    End If
                    '新消費税率
                    zei = 0
                    newshouhizeiritsu = ""
                    ' Only "10%" and "8%" set a rate. Any other text leaves zei at 0 and field 18
                    ' empty, so the derived price equals the entered price rounded to two places.
                    If ComboBox30.Text = "10%" Then
                        ' zei is a Decimal, so the literal 0.1 is held exactly once it is
                        ' assigned.
                        zei = 0.1
                        ' Field 18 stores the rate as the text of the Decimal, not the ComboBox
                        ' label.
                        newshouhizeiritsu = zei
                    ElseIf ComboBox30.Text = "8%" Then
                        zei = 0.08
                        ' Field 18 receives the Decimal converted to text, for example "0.08"
                        ' where the dot is the decimal separator, so readers of field 18 see a
                        ' fraction rather than "8%".
                        newshouhizeiritsu = zei
                    End If
                    ' 新個別税込み

                    DerivedPrice = 0
                    ' These three are reset for each matching line, so a second line with the same
                    ' id is priced from scratch with the same result.
                    RoundedPrice = 0
                    DerivedPriceText = ""
                    ' With no price entered, field 17 is left empty rather than 0.
                    If TextBox26.Text <> "" Then
                        ' With Config1 set to 税抜き or empty, the entered price is taken as before
                        ' tax and the tax is added: 1000 at 10% gives 1100. Any Config1 value
                        ' other than these and 税込み leaves the result at 0.
                        If Config1 = "税抜き" Or Config1 = "" Then
                            ' For example, 980 at 8% gives 980 + 78.4 = 1058.4, which stays 1058.4
                            ' after rounding to two places. With no rate, zei is 0 and the price
                            ' passes through unchanged.
                            DerivedPrice = CDbl(TextBox26.Text) + (CDbl(TextBox26.Text) * zei)
                        ElseIf Config1 = "税込み" Then
                            ' With 税込み, the entered price includes tax and the net is taken out.
                            ' At 10%, 1000 gives 909.0909…, stored as 909.09; at 8%, 925.9259…
                            ' becomes 925.93.
                            DerivedPrice = CDbl(TextBox26.Text) / (zei + 1)
                        End If
                        ' Rounding is to two places with midpoints away from zero, so 12.345
                        ' becomes 12.35 rather than the banker's 12.34.
                        RoundedPrice = Math.Round(DerivedPrice, 2, MidpointRounding.AwayFromZero)
                        ' With Option Strict off, each Parse reads RoundedPrice as text and the
                        ' result is assigned back to the Decimal. The value stays the two-place
                        ' number computed by Math.Round above.
                        RoundedPrice = Double.Parse(RoundedPrice)
                        RoundedPrice = Decimal.Parse(RoundedPrice)
                        ' The Decimal becomes text through VB's implicit conversion, and that text
                        ' is written as field 17.
                        DerivedPriceText = RoundedPrice
                    Else
                        DerivedPriceText = ""
                    End If
                    '価格のようの区切り生成
                    FoodLabel = ""
                    ' TextBox59–64 get the "<br>" treatment here, inside the loop, because they
                    ' are only joined for the matching record.
                    TextBox59.Text = Replace(TextBox59.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    ' If several lines share the id, the second pass finds no vbCrLf left to
                    ' replace, so each copy gets the same text.
                    TextBox60.Text = Replace(TextBox60.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    TextBox61.Text = Replace(TextBox61.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    TextBox62.Text = Replace(TextBox62.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    TextBox63.Text = Replace(TextBox63.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    TextBox64.Text = Replace(TextBox64.Text, vbCrLf, "<br>", , , CompareMethod.Binary)
                    ' Seven texts are joined with "<>", each followed by "<>", so the field always
                    ' ends with "<>" even when all seven are empty.
                    FoodLabel = TextBox58.Text & "<>" & TextBox59.Text & "<>" & TextBox60.Text & "<>" & TextBox61.Text & "<>" & TextBox62.Text & "<>" & TextBox63.Text & "<>" & TextBox64.Text & "<>"
                    ' The edited record follows the same 28-field layout as the other branch.
                    ' Field 0 is the id and field 1 the name. Fields 2–4 and 14–15 hold free text
                    ' and field 5 the recipe rows. Field 6 is the split weight, fields 7–9 the
                    ' image fields and field 10 the filling rows. Field 11 is the price, 12 the %
                    ' or g marker and 13 the category. Field 16 is the finish ratio, 17 the
                    ' derived price, 18 the tax rate and 19 the joined TextBox58–64 text. Fields
                    ' 20–26 are written empty and field 27 is 削除厳禁, so fields 20–26 of this
                    ' product are cleared on every edit.
                    NewItemsData = NewItemsData & DATAARY(0) & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," &
                          TextBox4.Text & "," & Haigo & "," & TextBox20.Text & "," & ImageWidthText & "," & ImageHeightText & "," & ImageExtText &
                          "," & Haigo2 & "," & TextBox26.Text & "," & PERORG & "," & ComboBox29.Text & "," &
                          TextBox55.Text & "," & TextBox56.Text & "," & TextBox57.Text & "," & DerivedPriceText & "," & newshouhizeiritsu & "," & FoodLabel & "," &
                          "," & "," & "," & "," & "," & "," & ",削除厳禁" & vbCrLf

                Else
                    ' Every other record is rebuilt from fields 0 to 26, with 削除厳禁 written as
                    ' field 27, so both branches write 28 fields. Any field past 27 is dropped. A
                    ' line with fewer than 27 fields, a blank line included, raises
                    ' IndexOutOfRange. The Catch then exits before File2 is opened for output, so
                    ' the file is left as it was.
                    NewItemsData = NewItemsData & DATAARY(0) & "," & DATAARY(1) & "," & DATAARY(2) & "," & DATAARY(3) & "," & DATAARY(4) & "," & DATAARY(5) & "," & DATAARY(6) & "," & DATAARY(7) & "," & DATAARY(8) & "," & DATAARY(9) & "," & DATAARY(10) & "," & DATAARY(11) & "," & DATAARY(12) & "," & DATAARY(13) & "," & DATAARY(14) & "," & DATAARY(15) & "," & DATAARY(16) & "," & DATAARY(17) & "," & DATAARY(18) & "," & DATAARY(19) & "," & DATAARY(20) & "," & DATAARY(21) & "," & DATAARY(22) & "," & DATAARY(23) & "," & DATAARY(24) & "," & DATAARY(25) & "," & DATAARY(26) & ",削除厳禁" & vbCrLf
                End If
            Loop
            ' This turns "<br>" back into line breaks in the form once the record text has been
            ' built.
            TextBox3.Text = Replace(TextBox3.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            ' This restore runs only if the whole read loop succeeded. When the loop raises, the
            ' Catch exits first and these boxes keep their "<br>" marks. Any literal "<br>" the
            ' user typed is also turned into a line break here.
            TextBox4.Text = Replace(TextBox4.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox55.Text = Replace(TextBox55.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox56.Text = Replace(TextBox56.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            ' TextBox59 to TextBox64 only hold "<br>" if a matching record was found. Otherwise
            ' this restore has nothing to change in them.
            TextBox59.Text = Replace(TextBox59.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox60.Text = Replace(TextBox60.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox61.Text = Replace(TextBox61.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox62.Text = Replace(TextBox62.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox63.Text = Replace(TextBox63.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
            TextBox64.Text = Replace(TextBox64.Text, "<br>", vbCrLf, , , CompareMethod.Binary)
        Catch ex As Exception
            ' Errors from the image steps and from short records both end up here. The Finally
            ' still closes file number 1 after this Exit Sub.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(1)
        End Try

        ' At this point the old content of File2 exists only as rebuilt text in NewItemsData. This
        ' method keeps no other copy of the file.
        Try
            ' Output mode truncates File2 and writes all of NewItemsData at once. This runs only if
            ' the read loop finished without error, because every Catch above exits the Sub. Print
            ' adds no line ending of its own; NewItemsData already ends each record with vbCrLf.
            FileOpen(2, File2, OpenMode.Output)
            Print(2, NewItemsData)
        Catch ex As Exception
            ' A write error returns here before the success message, so the user never sees
            ' "修正しました" for a save that raised.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            FileClose(2)
        End Try

        Try
            ' The success message is shown only after File2 has been written and closed. Because
            ' MsgBox is modal, Form1 is refreshed only once the user dismisses it.
            MsgBox("修正しました。", MsgBoxStyle.Information, Title:="お知らせ")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Try
            ' The product is reselected by its "id,name" text, using the name just saved. It is
            ' found only if ListBox1 items use exactly that form.
            Dim selectKeep As String = TextBox21.Text & "," & TextBox1.Text
            ' Form1 is used through its default instance, so these calls act on the Form1 that
            ' VB's My.Forms provides, not on any other copy of that form.
            Form1.ListBox3.Items.Clear()
            Form1.ListBox5.Items.Clear()
            Item_Load()
            Form1.ListBox1.SelectedItem = selectKeep
        Catch ex2 As Exception
            ' An error during the refresh is reported but does not undo the save, since File2 has
            ' already been rewritten and the image files already changed.
            MsgBox(ex2.Message)
        End Try

    End Sub

End Class
