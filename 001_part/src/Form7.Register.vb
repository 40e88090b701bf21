Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers one product. All checks run first, and any failure ends the click with a message.
    ''' After that, the next ID is taken from File2, the recipe strings are built, and the record is
    ''' appended. Finally the image is copied and Form1's lists are reloaded with the new product
    ''' selected.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        ' The first of several Try blocks holds only validation. It reads and rewrites control
        ' text but opens no file, so any Exit Sub or exception in this block leaves File2 and the
        ' image folder as they were. Each failing check ends in Exit Sub rather than falling
        ' through, so a later Try block starts only after every check here has passed.
        Try
            ' The label follows Config1 on every click, before any check, so it is updated even
            ' when registration stops.
            If Config1 = "税抜き" Or Config1 = "" Then
                ' Config1 is compared as exact text. Both 税抜き and an empty value show (税抜き), so an
                ' unset Config1 is treated as tax-excluded here and again in the price conversion
                ' further down.
                Label35.Text = "(税抜き)"
            Else
                ' Every other Config1 value lands here, including 税込み or any unexpected text. The
                ' price conversion further down acts only on the exact text 税込み, so an unexpected
                ' value shows (税込み) here but converts to no price later.
                Label35.Text = "(税込み)"
            End If

            ' Name and category are required. The price and tax-rate pair is checked before any
            ' numeric parsing.
            If TextBox1.Text = "" Then
                ' MsgBox waits until it is dismissed. The Exit Sub after it returns before any
                ' text box is rewritten, so these first three checks leave every text box
                ' untouched and change only Label35.
                MsgBox("製品の名前は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            ElseIf ComboBox29.Text = "" Then
                ' Only emptiness is checked for ComboBox29. Its text is written as field 13 of the
                ' record.
                MsgBox("製品の分類は必ず入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            ElseIf TextBox26.Text <> "" And ComboBox30.Text = "" Or TextBox26.Text = "" And ComboBox30.Text <> "" Then
                ' A rate text other than 10% or 8% still passes this pair check. The price
                ' conversion further down then treats it as zero tax, and field 18 stays empty.
                MsgBox("販売価格と税率はペアで入力してください。", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If


            ' In the record, fields are separated by commas, entries by <>, and parts of an entry
            ' by #. Each of these is swapped for its full-width form in every free-text box, so
            ' user text cannot split a field. The boxes keep the changed text after the click,
            ' even if a later check stops the registration.
            TextBox1.Text = Replace(TextBox1.Text, ",", "，")
            ' TextBox57 and the other numeric boxes are not in these lists. A comma typed into any
            ' of them is caught by the digit filter further down instead of being swapped.
            TextBox2.Text = Replace(TextBox2.Text, ",", "，")
            TextBox3.Text = Replace(TextBox3.Text, ",", "，")
            TextBox4.Text = Replace(TextBox4.Text, ",", "，")
            TextBox55.Text = Replace(TextBox55.Text, ",", "，")
            TextBox56.Text = Replace(TextBox56.Text, ",", "，")
            TextBox58.Text = Replace(TextBox58.Text, ",", "，")
            TextBox59.Text = Replace(TextBox59.Text, ",", "，")
            TextBox60.Text = Replace(TextBox60.Text, ",", "，")
            TextBox61.Text = Replace(TextBox61.Text, ",", "，")
            TextBox62.Text = Replace(TextBox62.Text, ",", "，")
            TextBox63.Text = Replace(TextBox63.Text, ",", "，")
            TextBox64.Text = Replace(TextBox64.Text, ",", "，")

            ' Only the two-character sequence <> is swapped. A lone < or > stays half-width,
            ' because the record is built with only the pair as an entry separator. Example:
            ' "a<b>c" is left as it is, while "a<>c" becomes "a＜＞c".
            TextBox1.Text = Replace(TextBox1.Text, "<>", "＜＞")
            TextBox2.Text = Replace(TextBox2.Text, "<>", "＜＞")
            TextBox3.Text = Replace(TextBox3.Text, "<>", "＜＞")
            TextBox4.Text = Replace(TextBox4.Text, "<>", "＜＞")
            TextBox55.Text = Replace(TextBox55.Text, "<>", "＜＞")
            TextBox56.Text = Replace(TextBox56.Text, "<>", "＜＞")
            TextBox58.Text = Replace(TextBox58.Text, "<>", "＜＞")
            TextBox59.Text = Replace(TextBox59.Text, "<>", "＜＞")
            TextBox60.Text = Replace(TextBox60.Text, "<>", "＜＞")
            TextBox61.Text = Replace(TextBox61.Text, "<>", "＜＞")
            TextBox62.Text = Replace(TextBox62.Text, "<>", "＜＞")
            TextBox63.Text = Replace(TextBox63.Text, "<>", "＜＞")
            TextBox64.Text = Replace(TextBox64.Text, "<>", "＜＞")

            ' The three passes can run in any order with the same result. None of the full-width
            ' replacement characters contains a half-width comma, the pair <> or #, so a later
            ' pass cannot undo or double an earlier one.
            TextBox1.Text = Replace(TextBox1.Text, "#", "＃")
            TextBox2.Text = Replace(TextBox2.Text, "#", "＃")
            TextBox3.Text = Replace(TextBox3.Text, "#", "＃")
            TextBox4.Text = Replace(TextBox4.Text, "#", "＃")
            TextBox55.Text = Replace(TextBox55.Text, "#", "＃")
            TextBox56.Text = Replace(TextBox56.Text, "#", "＃")
            TextBox58.Text = Replace(TextBox58.Text, "#", "＃")
            TextBox59.Text = Replace(TextBox59.Text, "#", "＃")
            TextBox60.Text = Replace(TextBox60.Text, "#", "＃")
            TextBox61.Text = Replace(TextBox61.Text, "#", "＃")
            TextBox62.Text = Replace(TextBox62.Text, "#", "＃")
            TextBox63.Text = Replace(TextBox63.Text, "#", "＃")
            TextBox64.Text = Replace(TextBox64.Text, "#", "＃")


            ' Kinds are stored inside #-separated entries, so the same swaps apply to them.
            HaigoKind1.Text = Replace(HaigoKind1.Text, ",", "，")
            HaigoKind2.Text = Replace(HaigoKind2.Text, ",", "，")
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

            ' The <> swap matters most here, because the main recipe joins its entries with <>. A
            ' kind containing it would otherwise split one entry into two when the field is read
            ' back.
            HaigoKind1.Text = Replace(HaigoKind1.Text, "<>", "＜＞")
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

            HaigoKind1.Text = Replace(HaigoKind1.Text, "#", "＃")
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


            ' All numeric boxes are joined into one string so a single pass can reject any
            ' non-digit character. The price (TextBox26), the split weight (TextBox20) and the
            ' yield ratio (TextBox57) are included.
            Dim Y As String = ""

            ' Concatenation order does not affect the test, since each character is checked on its
            ' own, and empty boxes add nothing. Example: TextBox5 "12" and TextBox6 "3.5" give
            ' "123.5", which becomes "1235" once the periods are gone.
            Y = Y & TextBox5.Text
            Y = Y & TextBox6.Text
            Y = Y & TextBox7.Text
            Y = Y & TextBox8.Text
            Y = Y & TextBox9.Text
            Y = Y & TextBox10.Text
            Y = Y & TextBox11.Text
            Y = Y & TextBox12.Text
            Y = Y & TextBox13.Text
            Y = Y & TextBox14.Text
            Y = Y & TextBox15.Text
            Y = Y & TextBox16.Text
            Y = Y & TextBox17.Text
            Y = Y & TextBox18.Text
            Y = Y & TextBox19.Text
            ' TextBox19_1 to TextBox19_5 hold the amounts for main-recipe rows 16 to 20. They are
            ' added right after TextBox19 so that all twenty amount boxes are covered.
            Y = Y & TextBox19_1.Text
            Y = Y & TextBox19_2.Text
            Y = Y & TextBox19_3.Text
            Y = Y & TextBox19_4.Text
            Y = Y & TextBox19_5.Text
            ' The split weight, price and yield ratio join the same string. A sign or separator in
            ' any of them gets the same shared message as a recipe amount, and the message does
            ' not name the box.
            Y = Y & TextBox20.Text
            Y = Y & TextBox26.Text
            Y = Y & TextBox57.Text

            ' TextBox27 to TextBox50 are 24 boxes, two for each of the twelve filling rows
            ' ComboBox16 to ComboBox27. They hold the amount and then the second number of each
            ' row, in row order.
            Y = Y & TextBox27.Text
            Y = Y & TextBox28.Text
            Y = Y & TextBox29.Text
            Y = Y & TextBox30.Text
            Y = Y & TextBox31.Text
            Y = Y & TextBox32.Text
            Y = Y & TextBox33.Text
            Y = Y & TextBox34.Text
            Y = Y & TextBox35.Text
            Y = Y & TextBox36.Text
            Y = Y & TextBox37.Text
            Y = Y & TextBox38.Text
            Y = Y & TextBox39.Text
            Y = Y & TextBox40.Text
            Y = Y & TextBox41.Text
            Y = Y & TextBox42.Text
            Y = Y & TextBox43.Text
            Y = Y & TextBox44.Text
            Y = Y & TextBox45.Text
            Y = Y & TextBox46.Text
            Y = Y & TextBox47.Text
            Y = Y & TextBox48.Text
            Y = Y & TextBox49.Text
            Y = Y & TextBox50.Text

            ' Half-width and full-width periods are removed first so that decimals pass the digit
            ' test.
            Y = Replace(Y, ".", "")
            ' The full-width period "．" is removed as well, so an amount typed with it passes this
            ' filter. Whether that text then converts is decided by IsNumeric and the conversions
            ' further down, not here.
            Y = Replace(Y, "．", "")

            ' An empty Y means every numeric box is blank, and that is allowed at this stage. The
            ' required yield ratio is caught later by its own check, with its own message.
            If Y <> "" Then
                Dim c() As Char = Y.ToCharArray
                Dim sa As Char
                ' Char.IsDigit accepts any Unicode decimal digit, so full-width digits such as
                ' "１２" pass this loop just as ASCII digits do.
                For Each sa In c
                    ' This rejects minus signs, commas, spaces and exponents. Example: "12.5"
                    ' passes as "125", while "-3" or "1,000" stops here. Every number that gets
                    ' through is therefore zero or more, and the later range checks only need to
                    ' catch zero.
                    If Char.IsDigit(sa) = False Then
                        ' The loop stops at the first non-digit character. Only one message is
                        ' shown however many boxes are wrong, and the user is not told which box
                        ' failed.
                        System.Windows.Forms.MessageBox.Show("配合量などには0以上の数字以外は入力できません。また、分割重量と販売価格には0より大きい数字以外は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Next
            End If

            ' The digit filter ignores periods, so text such as "1.2.3" still reaches this check
            ' and is rejected here.
            If TextBox5.Text <> "" And IsNumeric(TextBox5.Text) = False Then
                ' IsNumeric runs only on boxes that are not empty, because an empty amount marks
                ' an unused row; the pair checks further down decide whether that blank is
                ' allowed. The message repeats the offending text so the user can find the box.
                System.Windows.Forms.MessageBox.Show(TextBox5.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox6.Text <> "" And IsNumeric(TextBox6.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox6.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox7.Text <> "" And IsNumeric(TextBox7.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox7.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox8.Text <> "" And IsNumeric(TextBox8.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox8.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox9.Text <> "" And IsNumeric(TextBox9.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox9.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox10.Text <> "" And IsNumeric(TextBox10.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox10.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox11.Text <> "" And IsNumeric(TextBox11.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox11.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox12.Text <> "" And IsNumeric(TextBox12.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox12.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox13.Text <> "" And IsNumeric(TextBox13.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox13.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox14.Text <> "" And IsNumeric(TextBox14.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox14.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox15.Text <> "" And IsNumeric(TextBox15.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox15.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox16.Text <> "" And IsNumeric(TextBox16.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox16.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox17.Text <> "" And IsNumeric(TextBox17.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox17.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox18.Text <> "" And IsNumeric(TextBox18.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox18.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19.Text <> "" And IsNumeric(TextBox19.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The amounts of rows 16 to 20 get the same test as TextBox5 to TextBox19. They are
            ' checked in this order, so the first bad box in screen order is the one reported.
            If TextBox19_1.Text <> "" And IsNumeric(TextBox19_1.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_1.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_2.Text <> "" And IsNumeric(TextBox19_2.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_2.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_3.Text <> "" And IsNumeric(TextBox19_3.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_3.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_4.Text <> "" And IsNumeric(TextBox19_4.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_4.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox19_5.Text <> "" And IsNumeric(TextBox19_5.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox19_5.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' The split weight and price are optional. Empty text passes here, and the zero checks
            ' further down also skip the empty case.
            If TextBox20.Text <> "" And IsNumeric(TextBox20.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox20.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox26.Text <> "" And IsNumeric(TextBox26.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox26.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If


            ' The filling boxes are tested in the same order as they were added to Y. Amounts and
            ' second numbers alternate, and the even-numbered boxes are the ones later tested
            ' against zero.
            If TextBox27.Text <> "" And IsNumeric(TextBox27.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox27.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox28.Text <> "" And IsNumeric(TextBox28.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox28.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox29.Text <> "" And IsNumeric(TextBox29.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox29.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox30.Text <> "" And IsNumeric(TextBox30.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox30.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox31.Text <> "" And IsNumeric(TextBox31.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox31.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox32.Text <> "" And IsNumeric(TextBox32.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox32.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox33.Text <> "" And IsNumeric(TextBox33.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox33.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox34.Text <> "" And IsNumeric(TextBox34.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox34.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox35.Text <> "" And IsNumeric(TextBox35.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox35.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox36.Text <> "" And IsNumeric(TextBox36.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox36.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox37.Text <> "" And IsNumeric(TextBox37.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox37.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox38.Text <> "" And IsNumeric(TextBox38.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox38.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox39.Text <> "" And IsNumeric(TextBox39.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox39.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox40.Text <> "" And IsNumeric(TextBox40.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox40.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox41.Text <> "" And IsNumeric(TextBox41.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox41.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox42.Text <> "" And IsNumeric(TextBox42.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox42.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox43.Text <> "" And IsNumeric(TextBox43.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox43.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox44.Text <> "" And IsNumeric(TextBox44.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox44.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox45.Text <> "" And IsNumeric(TextBox45.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox45.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox46.Text <> "" And IsNumeric(TextBox46.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox46.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox47.Text <> "" And IsNumeric(TextBox47.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox47.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox48.Text <> "" And IsNumeric(TextBox48.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox48.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox49.Text <> "" And IsNumeric(TextBox49.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox49.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If TextBox50.Text <> "" And IsNumeric(TextBox50.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox50.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' The yield ratio is required and must lie between 1 and 100 inclusive. The ElseIf
            ' order matters: CDbl is reached only for text that is present and numeric, so it
            ' cannot throw here.
            If TextBox57.Text <> "" And IsNumeric(TextBox57.Text) = False Then
                System.Windows.Forms.MessageBox.Show(TextBox57.Text & "は、数字ではありません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            ElseIf TextBox57.Text = "" Then
                System.Windows.Forms.MessageBox.Show("仕上り重量比は、必ず入力してください。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            ElseIf CDbl(TextBox57.Text) > 100 Or CDbl(TextBox57.Text) < 1 Then
                System.Windows.Forms.MessageBox.Show("仕上り重量比は、1以上100以下の数字でなくてはなりません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If


            ' Only zero can fail here, because the digit filter has already removed any minus
            ' sign.
            If TextBox20.Text <> "" Then
                ' Example: "0" and "0.0" both convert to 0 and stop here, while "0.5" is accepted.
                ' This test uses <= rather than =, but with minus signs already rejected the
                ' result is the same.
                If CDbl(TextBox20.Text) <= 0 Then
                    System.Windows.Forms.MessageBox.Show("分割重量は、1以上の数字でなくてはなりません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox26.Text <> "" Then
                ' The price follows the same rule, written as = 0. Example: a price typed as "000"
                ' converts to 0 and is refused.
                If CDbl(TextBox26.Text) = 0 Then
                    System.Windows.Forms.MessageBox.Show("販売価格は、1以上の数字でなくてはなりません。", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If


            ' A row's ingredient and amount are given together or not at all. Rows 16 to 20 of the
            ' main recipe use ComboBox15_1 to 15_5 with TextBox19_1 to 19_5.
            If ComboBox1.Text <> "" And TextBox5.Text = "" Or ComboBox1.Text = "" And TextBox5.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Row 2 pairs ComboBox2 with TextBox6. For rows 1 to 15 the box number is always the
            ' row number plus 4.
            If ComboBox2.Text <> "" And TextBox6.Text = "" Or ComboBox2.Text = "" And TextBox6.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox3.Text <> "" And TextBox7.Text = "" Or ComboBox3.Text = "" And TextBox7.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox4.Text <> "" And TextBox8.Text = "" Or ComboBox4.Text = "" And TextBox8.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox5.Text <> "" And TextBox9.Text = "" Or ComboBox5.Text = "" And TextBox9.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox6.Text <> "" And TextBox10.Text = "" Or ComboBox6.Text = "" And TextBox10.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox7.Text <> "" And TextBox11.Text = "" Or ComboBox7.Text = "" And TextBox11.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox8.Text <> "" And TextBox12.Text = "" Or ComboBox8.Text = "" And TextBox12.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox9.Text <> "" And TextBox13.Text = "" Or ComboBox9.Text = "" And TextBox13.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox10.Text <> "" And TextBox14.Text = "" Or ComboBox10.Text = "" And TextBox14.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox11.Text <> "" And TextBox15.Text = "" Or ComboBox11.Text = "" And TextBox15.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox12.Text <> "" And TextBox16.Text = "" Or ComboBox12.Text = "" And TextBox16.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox13.Text <> "" And TextBox17.Text = "" Or ComboBox13.Text = "" And TextBox17.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox14.Text <> "" And TextBox18.Text = "" Or ComboBox14.Text = "" And TextBox18.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15.Text <> "" And TextBox19.Text = "" Or ComboBox15.Text = "" And TextBox19.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Rows 16 to 20 fall outside the ComboBox1-to-15 numbering. Their pairing with
            ' TextBox19_1 to 19_5 must be kept the same here, in the kind checks and in the recipe
            ' build below, or an amount would be stored under the wrong ingredient.
            If ComboBox15_1.Text <> "" And TextBox19_1.Text = "" Or ComboBox15_1.Text = "" And TextBox19_1.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15_2.Text <> "" And TextBox19_2.Text = "" Or ComboBox15_2.Text = "" And TextBox19_2.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15_3.Text <> "" And TextBox19_3.Text = "" Or ComboBox15_3.Text = "" And TextBox19_3.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15_4.Text <> "" And TextBox19_4.Text = "" Or ComboBox15_4.Text = "" And TextBox19_4.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If ComboBox15_5.Text <> "" And TextBox19_5.Text = "" Or ComboBox15_5.Text = "" And TextBox19_5.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量は必ずペアで入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' A kind may only be given on a row that has an ingredient. HaigoKind16 to 20 belong
            ' to ComboBox15_1 to 15_5. Combined with the pair check above, a kind implies both
            ' ingredient and amount.
            If ComboBox1.Text = "" And HaigoKind1.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' These checks only look at the ingredient combo, so a kind on row 2 is accepted as
            ' long as ComboBox2 has text. The amount is already guaranteed by the pair rule that
            ' passed above.
            If ComboBox2.Text = "" And HaigoKind2.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox3.Text = "" And HaigoKind3.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox4.Text = "" And HaigoKind4.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox5.Text = "" And HaigoKind5.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox6.Text = "" And HaigoKind6.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox7.Text = "" And HaigoKind7.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox8.Text = "" And HaigoKind8.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox9.Text = "" And HaigoKind9.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox10.Text = "" And HaigoKind10.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox11.Text = "" And HaigoKind11.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox12.Text = "" And HaigoKind12.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox13.Text = "" And HaigoKind13.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox14.Text = "" And HaigoKind14.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15.Text = "" And HaigoKind15.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            ' HaigoKind16 belongs to ComboBox15_1, not to ComboBox16. ComboBox16 starts the
            ' filling rows, which have no kind box.
            If ComboBox15_1.Text = "" And HaigoKind16.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_2.Text = "" And HaigoKind17.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_3.Text = "" And HaigoKind18.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_4.Text = "" And HaigoKind19.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ComboBox15_5.Text = "" And HaigoKind20.Text <> "" Then
                System.Windows.Forms.MessageBox.Show("配合種別は、原材料と配合量が入力されていないと入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Each filling row has three parts, ingredient, amount and a second number, and they
            ' are either all given or all blank. The second numbers are TextBox28, 30 and so on up
            ' to 50, which the zero checks below treat as denominators.
            If ((ComboBox16.Text <> "" And TextBox27.Text <> "" And TextBox28.Text <> "") Or (ComboBox16.Text = "" And TextBox27.Text = "" And TextBox28.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox17.Text <> "" And TextBox29.Text <> "" And TextBox30.Text <> "") Or (ComboBox17.Text = "" And TextBox29.Text = "" And TextBox30.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox18.Text <> "" And TextBox31.Text <> "" And TextBox32.Text <> "") Or (ComboBox18.Text = "" And TextBox31.Text = "" And TextBox32.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox19.Text <> "" And TextBox33.Text <> "" And TextBox34.Text <> "") Or (ComboBox19.Text = "" And TextBox33.Text = "" And TextBox34.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox20.Text <> "" And TextBox35.Text <> "" And TextBox36.Text <> "") Or (ComboBox20.Text = "" And TextBox35.Text = "" And TextBox36.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox21.Text <> "" And TextBox37.Text <> "" And TextBox38.Text <> "") Or (ComboBox21.Text = "" And TextBox37.Text = "" And TextBox38.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox22.Text <> "" And TextBox39.Text <> "" And TextBox40.Text <> "") Or (ComboBox22.Text = "" And TextBox39.Text = "" And TextBox40.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Rows ComboBox23 to ComboBox27 continue the same layout. Each combo takes the next
            ' two text boxes, ending with TextBox49 and TextBox50.
            If ((ComboBox23.Text <> "" And TextBox41.Text <> "" And TextBox42.Text <> "") Or (ComboBox23.Text = "" And TextBox41.Text = "" And TextBox42.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox24.Text <> "" And TextBox43.Text <> "" And TextBox44.Text <> "") Or (ComboBox24.Text = "" And TextBox43.Text = "" And TextBox44.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox25.Text <> "" And TextBox45.Text <> "" And TextBox46.Text <> "") Or (ComboBox25.Text = "" And TextBox45.Text = "" And TextBox46.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox26.Text <> "" And TextBox47.Text <> "" And TextBox48.Text <> "") Or (ComboBox26.Text = "" And TextBox47.Text = "" And TextBox48.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If
            If ((ComboBox27.Text <> "" And TextBox49.Text <> "" And TextBox50.Text <> "") Or (ComboBox27.Text = "" And TextBox49.Text = "" And TextBox50.Text = "")) = False Then
                System.Windows.Forms.MessageBox.Show("材料とその配合量、生地量は必ずすべて入力してください", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                Exit Sub
            End If

            If TextBox20.Text <> "" Then
                If CDbl(TextBox20.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox26.Text <> "" Then
                If CDbl(TextBox26.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分割重量、販売価格には0より大きい数字以外は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' Filling denominators may not be zero.
            If TextBox28.Text <> "" Then
                ' Only the second number of each filling row is tested. The amounts TextBox27, 29
                ' and so on may be zero. Example: a row with amount 0 and second number 20 is
                ' accepted, while amount 5 with second number 0 is refused.
                If CDbl(TextBox28.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox30.Text <> "" Then
                If CDbl(TextBox30.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox32.Text <> "" Then
                If CDbl(TextBox32.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox34.Text <> "" Then
                If CDbl(TextBox34.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox36.Text <> "" Then
                If CDbl(TextBox36.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox38.Text <> "" Then
                If CDbl(TextBox38.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox40.Text <> "" Then
                If CDbl(TextBox40.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox42.Text <> "" Then
                If CDbl(TextBox42.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox44.Text <> "" Then
                If CDbl(TextBox44.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox46.Text <> "" Then
                If CDbl(TextBox46.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            If TextBox48.Text <> "" Then
                If CDbl(TextBox48.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' TextBox50 is the second number of the last filling row, ComboBox27. When this check
            ' passes, every filled second number is non-zero.
            If TextBox50.Text <> "" Then
                If CDbl(TextBox50.Text) = CDbl("0") Then
                    System.Windows.Forms.MessageBox.Show("分母に0は入力できません", "お知らせ", Windows.Forms.MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' Each filled box is converted to Double once more. A text that cannot convert throws,
            ' and the Catch at the end of this block shows the message and ends the registration
            ' before any file is opened.
            If TextBox5.Text <> "" Then
                ' Assigning String to Double like this compiles only with Option Strict Off. The
                ' conversion uses the current culture, and text it cannot read raises an exception
                ' that lands in the Catch below.
                Dim CheckRyo1 As Double = TextBox5.Text
            End If

            If TextBox6.Text <> "" Then
                Dim CheckRyo2 As Double = TextBox6.Text
            End If

            If TextBox7.Text <> "" Then
                Dim CheckRyo3 As Double = TextBox7.Text
            End If

            If TextBox8.Text <> "" Then
                Dim CheckRyo4 As Double = TextBox8.Text
            End If
            If TextBox9.Text <> "" Then
                Dim CheckRyo5 As Double = TextBox9.Text
            End If

            If TextBox10.Text <> "" Then
                Dim CheckRyo6 As Double = TextBox10.Text
            End If

            If TextBox11.Text <> "" Then
                Dim CheckRyo7 As Double = TextBox11.Text
            End If

            If TextBox12.Text <> "" Then
                Dim CheckRyo8 As Double = TextBox12.Text
            End If

            If TextBox13.Text <> "" Then
                Dim CheckRyo9 As Double = TextBox13.Text
            End If

            If TextBox14.Text <> "" Then
                Dim CheckRyo10 As Double = TextBox14.Text
            End If
            If TextBox15.Text <> "" Then
                Dim CheckRyo11 As Double = TextBox15.Text
            End If

            If TextBox16.Text <> "" Then
                Dim CheckRyo12 As Double = TextBox16.Text
            End If

            If TextBox17.Text <> "" Then
                Dim CheckRyo13 As Double = TextBox17.Text
            End If

            If TextBox18.Text <> "" Then
                Dim CheckRyo14 As Double = TextBox18.Text
            End If

            If TextBox19.Text <> "" Then
                Dim CheckRyo15 As Double = TextBox19.Text
            End If

            If TextBox19_1.Text <> "" Then
                Dim CheckRyo16 As Double = TextBox19_1.Text
            End If
            If TextBox19_2.Text <> "" Then
                Dim CheckRyo17 As Double = TextBox19_2.Text
            End If

            If TextBox19_3.Text <> "" Then
                Dim CheckRyo18 As Double = TextBox19_3.Text
            End If

            If TextBox19_4.Text <> "" Then
                Dim CheckRyo19 As Double = TextBox19_4.Text
            End If

            If TextBox19_5.Text <> "" Then
                Dim CheckRyo20 As Double = TextBox19_5.Text
            End If

            If TextBox20.Text <> "" Then
                Dim TEXT20 As Double = TextBox20.Text
            End If

            If TextBox26.Text <> "" Then
                Dim TEXT26 As Double = TextBox26.Text
            End If

            If TextBox27.Text <> "" Then
                Dim TEXT27 As Double = TextBox27.Text
            End If

            If TextBox28.Text <> "" Then
                Dim TEXT28 As Double = TextBox28.Text
            End If

            If TextBox29.Text <> "" Then
                Dim TEXT29 As Double = TextBox29.Text
            End If


            If TextBox30.Text <> "" Then
                Dim TEXT30 As Double = TextBox30.Text
            End If


            If TextBox31.Text <> "" Then
                Dim TEXT31 As Double = TextBox31.Text
            End If


            If TextBox32.Text <> "" Then
                Dim TEXT32 As Double = TextBox32.Text
            End If


            If TextBox33.Text <> "" Then
                Dim TEXT33 As Double = TextBox33.Text
            End If


            If TextBox34.Text <> "" Then
                Dim TEXT34 As Double = TextBox34.Text
            End If


            If TextBox35.Text <> "" Then
                Dim TEXT35 As Double = TextBox35.Text
            End If


            If TextBox36.Text <> "" Then
                Dim TEXT36 As Double = TextBox36.Text
            End If


            If TextBox37.Text <> "" Then
                Dim TEXT37 As Double = TextBox37.Text
            End If


            If TextBox38.Text <> "" Then
                Dim TEXT38 As Double = TextBox38.Text
            End If


            If TextBox39.Text <> "" Then
                Dim TEXT39 As Double = TextBox39.Text
            End If


            If TextBox40.Text <> "" Then
                Dim TEXT40 As Double = TextBox40.Text
            End If


            If TextBox41.Text <> "" Then
                Dim TEXT41 As Double = TextBox41.Text
            End If


            If TextBox42.Text <> "" Then
                Dim TEXT42 As Double = TextBox42.Text
            End If


            If TextBox43.Text <> "" Then
                Dim TEXT43 As Double = TextBox43.Text
            End If


            If TextBox44.Text <> "" Then
                Dim TEXT44 As Double = TextBox44.Text
            End If


            If TextBox45.Text <> "" Then
                Dim TEXT45 As Double = TextBox45.Text
            End If


            If TextBox46.Text <> "" Then
                Dim TEXT46 As Double = TextBox46.Text
            End If


            If TextBox47.Text <> "" Then
                Dim TEXT46 As Double = TextBox47.Text
            End If


            If TextBox48.Text <> "" Then
                Dim TEXT48 As Double = TextBox48.Text
            End If


            If TextBox49.Text <> "" Then
                Dim TEXT49 As Double = TextBox49.Text
            End If


            If TextBox50.Text <> "" Then
                Dim TEXT50 As Double = TextBox50.Text
            End If

        Catch ex As Exception
            ' Any exception during validation ends the click here. No file has been read or
            ' written yet.
            MsgBox(ex.Message)
            ' This Exit Sub returns from the whole handler, so none of the later Try blocks start.
            ' Any text box changes already made, such as the full-width swaps, stay on the form.
            Exit Sub
        End Try

        ' This block settles ID2, the number the new record will carry. It only reads File2;
        ' nothing is written to that file here.
        Try
            ' File must exist before a product can be registered, and Dir is created if needed.
            ' File2 need not exist yet: a missing file gives ID 1, and opening it for Append
            ' creates it.
            If My.Computer.FileSystem.FileExists(File) = False Then
                ' File is only tested for existence here; this method never reads its contents.
                ' Without it the registration stops before ID2 is computed.
                MsgBox("原材料データファイルが未登録です", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If

            If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
                ' CreateDirectory also creates any missing parent folders. It runs even when a
                ' later step stops the click, so Dir can exist while File2 holds no record.
                My.Computer.FileSystem.CreateDirectory(Dir)
            End If

            ' An existing File2 is read from start to end on every registration, so the time this
            ' takes grows with the number of stored products.
            If My.Computer.FileSystem.FileExists(File2) Then
                Try
                    ' File number 1 is closed in the Finally even when reading fails.
                    FileOpen(1, File2, OpenMode.Input)
                    ' An existing but empty file starts numbering at 1, the same as a missing
                    ' file.
                    If EOF(1) Then
                        ID2 = 1
                    End If
                    Do Until EOF(1)
                        ' LineInput returns one line without its line break. StrBuff2 is not a
                        ' local variable, so after the loop it still holds the last line that was
                        ' read.
                        StrBuff2 = LineInput(1)
                        ' The next ID is one more than the first field of the last line read,
                        ' because ID2 is overwritten on every pass. Example: if the last record
                        ' starts with "41," then ID2 becomes 42. The field is converted to
                        ' Integer, so a first field that is not a whole number throws, and the
                        ' Catch below ends the registration before anything is written.
                        Dim LastId As Integer = Split(StrBuff2, ",")(0)
                        ' Example: a file whose lines start with 1, 2 and 5 gives 6, not 3 or 4.
                        ' Only the last line counts, so IDs follow file order and gaps are not
                        ' refilled. A blank line gives an empty first field, and its conversion to
                        ' Integer throws.
                        ID2 = LastId + 1
                    Loop
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' Exiting from inside the Catch still runs the Finally, so file number 1 is
                    ' closed before the handler returns.
                    Exit Sub
                Finally
                    ' Closing here also frees number 1 for the next click. If it stayed open, the
                    ' next FileOpen(1, ...) would fail before any ID could be read.
                    FileClose(1)
                End Try
            Else
                ' With no File2 at all, numbering starts at 1. The file itself is created later,
                ' when it is opened for Append.
                ID2 = 1
            End If

            ' This capacity check runs before any record is built or written.
            If Len(ID2) = 5 Then
                ' Nothing is written when this message appears. Every later click reads the same
                ' last line, computes the same ID2 and stops here again.
                MsgBox("商品登録の容量を超えました", MsgBoxStyle.Information, "お知らせ")
                Exit Sub
            End If

        Catch ex As Exception
            ' This outer Catch covers failures outside the inner read, such as CreateDirectory
            ' throwing. It ends the click before any recipe text is built.
            MsgBox(ex.Message)
            Exit Sub
        End Try


        Try
            ' Haigo is not a local variable, so it is cleared here. Without this, entries from an
            ' earlier click would come before the new recipe.
            Haigo = ""

            If ComboBox1.Text <> "" Then
                ' Only Aa(0) and Aa(1) are used for the record. If the combo text holds a further
                ' comma, everything after it goes into Aa(2) and is dropped.
                Dim Aa As String() = Split(ComboBox1.Text, ",")
                ' Combo text has the form "code,name". For codes containing J, the shown name ends
                ' with JikaAddWord, and that many characters are cut from the end so the stored
                ' name lacks it. Example: with a three-character JikaAddWord, a ten-character name
                ' keeps its first seven. A combo text without a comma, or a name shorter than
                ' JikaAddWord, throws; the Catch at the end of this block reports it.
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Each entry has nine #-separated fields: code, name, amount, kind, then five
                ' empty fields. Entries are joined with <>, which is why # and <> were made
                ' full-width in the names and kinds above. Only the first row is written without a
                ' leading <>.
                Haigo = Haigo & Aa(0) & "#" & Aa(1) & "#" & TextBox5.Text & "#" & HaigoKind1.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox2.Text <> "" Then
                Dim Aa As String() = Split(ComboBox2.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' From the second row on, each entry is prefixed with <> whether or not the
                ' earlier rows were filled. The separator step further down handles the case where
                ' row 1 was blank.
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox6.Text & "#" & HaigoKind2.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox3.Text <> "" Then
                Dim Aa As String() = Split(ComboBox3.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox7.Text & "#" & HaigoKind3.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox4.Text <> "" Then
                Dim Aa As String() = Split(ComboBox4.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox8.Text & "#" & HaigoKind4.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox5.Text <> "" Then
                Dim Aa As String() = Split(ComboBox5.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox9.Text & "#" & HaigoKind5.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox6.Text <> "" Then
                Dim Aa As String() = Split(ComboBox6.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox10.Text & "#" & HaigoKind6.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox7.Text <> "" Then
                Dim Aa As String() = Split(ComboBox7.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox11.Text & "#" & HaigoKind7.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox8.Text <> "" Then
                Dim Aa As String() = Split(ComboBox8.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox12.Text & "#" & HaigoKind8.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox9.Text <> "" Then
                Dim Aa As String() = Split(ComboBox9.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox13.Text & "#" & HaigoKind9.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox10.Text <> "" Then
                Dim Aa As String() = Split(ComboBox10.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox14.Text & "#" & HaigoKind10.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox11.Text <> "" Then
                Dim Aa As String() = Split(ComboBox11.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox15.Text & "#" & HaigoKind11.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox12.Text <> "" Then
                Dim Aa As String() = Split(ComboBox12.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox16.Text & "#" & HaigoKind12.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox13.Text <> "" Then
                Dim Aa As String() = Split(ComboBox13.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox17.Text & "#" & HaigoKind13.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox14.Text <> "" Then
                Dim Aa As String() = Split(ComboBox14.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox18.Text & "#" & HaigoKind14.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox15.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Row 15 is the last of the ComboBox1-to-15 run. The next five rows use the _1 to
                ' _5 names but continue the same entry format.
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19.Text & "#" & HaigoKind15.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_1.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15_1.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Row 16 uses ComboBox15_1, TextBox19_1 and HaigoKind16, the same three boxes the
                ' pair and kind checks above tie together.
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19_1.Text & "#" & HaigoKind16.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox15_2.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15_2.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19_2.Text & "#" & HaigoKind17.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox15_3.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15_3.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19_3.Text & "#" & HaigoKind18.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox15_4.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15_4.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19_4.Text & "#" & HaigoKind19.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox15_5.Text <> "" Then
                Dim Aa As String() = Split(ComboBox15_5.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Entries are added in row order, so the stored recipe keeps the order shown on
                ' screen, with blank rows skipped. Example: rows 1, 4 and 16 filled give three
                ' entries in that order, joined by two <>.
                Haigo = Haigo & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox19_5.Text & "#" & HaigoKind20.Text & "#" & "#" & "#" & "#" & "#"
            End If

            ' At least one main-recipe row is required. The filling rows are optional, and Haigo2
            ' may stay empty.
            If Haigo = "" Then
                ' This return happens before the line-break conversion below. The boxes keep their
                ' line breaks as typed, while the full-width swaps made earlier stay in place.
                MsgBox("配合(生地)の材料がひとつも入力されていません。" & vbCrLf & vbCrLf & "配合(生地)の材料は、ひとつ以上入力されていないと、製品の登録はできません。配合(フィリング等)は、ひとつも入力されていなくても製品を登録できます", MsgBoxStyle.OkOnly, "お知らせ")
                Exit Sub
            End If
            ' Line breaks become the text <br> so the record stays on one physical line; the ID
            ' scan above reads the file line by line and depends on that. The boxes are switched
            ' back after the record is written.
            TextBox3.Text = Replace(TextBox3.Text, vbCrLf, "<br>")
            TextBox4.Text = Replace(TextBox4.Text, vbCrLf, "<br>")
            TextBox55.Text = Replace(TextBox55.Text, vbCrLf, "<br>")
            TextBox56.Text = Replace(TextBox56.Text, vbCrLf, "<br>")



            ' If the first row was blank but a later one was filled, Haigo starts with that later
            ' row's separator. The separator is removed so the list starts with an entry. Example:
            ' with only rows 2 and 3 filled the text starts "<>", and after this it starts with
            ' the row 2 code.
            If Haigo <> "" Then
                ' Substring(0, 2) needs at least two characters, and a non-empty Haigo always has
                ' them because every entry contains eight # marks. Example: "<>B1#…" becomes
                ' "B1#…".
                If Haigo.Substring(0, 2) = "<>" Then
                    Haigo = Haigo.Remove(0, 2)
                End If
            End If

            ' Haigo2 is cleared for the same reason as Haigo, so filling entries from an earlier
            ' click are not carried over.
            Haigo2 = ""

            If ComboBox16.Text <> "" Then
                Dim Aa As String() = Split(ComboBox16.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' Filling entries use the same nine-field layout, but the fourth field holds the
                ' row's second number (TextBox28 for this row) instead of a kind.
                Haigo2 = Haigo2 & Aa(0) & "#" & Aa(1) & "#" & TextBox27.Text & "#" & TextBox28.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox17.Text <> "" Then
                Dim Aa As String() = Split(ComboBox17.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' As in the main recipe, every filling row after the first is prefixed with <>,
                ' and the leading one is removed after the last row.
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox29.Text & "#" & TextBox30.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox18.Text <> "" Then
                Dim Aa As String() = Split(ComboBox18.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox31.Text & "#" & TextBox32.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox19.Text <> "" Then
                Dim Aa As String() = Split(ComboBox19.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox33.Text & "#" & TextBox34.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox20.Text <> "" Then
                Dim Aa As String() = Split(ComboBox20.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox35.Text & "#" & TextBox36.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox21.Text <> "" Then
                Dim Aa As String() = Split(ComboBox21.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox37.Text & "#" & TextBox38.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox22.Text <> "" Then
                Dim Aa As String() = Split(ComboBox22.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox39.Text & "#" & TextBox40.Text & "#" & "#" & "#" & "#" & "#"
            End If

            If ComboBox23.Text <> "" Then
                Dim Aa As String() = Split(ComboBox23.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox41.Text & "#" & TextBox42.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox24.Text <> "" Then
                Dim Aa As String() = Split(ComboBox24.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox43.Text & "#" & TextBox44.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox25.Text <> "" Then
                Dim Aa As String() = Split(ComboBox25.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox45.Text & "#" & TextBox46.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox26.Text <> "" Then
                Dim Aa As String() = Split(ComboBox26.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox47.Text & "#" & TextBox48.Text & "#" & "#" & "#" & "#" & "#"
            End If
            If ComboBox27.Text <> "" Then
                Dim Aa As String() = Split(ComboBox27.Text, ",")
                If Aa(0).Contains("J") Then
                    Aa(1) = Aa(1).Remove(Aa(1).Length - JikaAddWord.Length, JikaAddWord.Length)
                End If
                ' ComboBox27 with TextBox49 and TextBox50 is the twelfth and last filling row,
                ' matching the last triple checked above.
                Haigo2 = Haigo2 & "<>" & Aa(0) & "#" & Aa(1) & "#" & TextBox49.Text & "#" & TextBox50.Text & "#" & "#" & "#" & "#" & "#"
            End If

            ' Same leading-separator removal as for Haigo, for when ComboBox16 is blank but a
            ' later filling row is set.
            If Haigo2 <> "" Then
                ' Unlike Haigo, Haigo2 may be empty and is then written as an empty field 10. The
                ' emptiness test is needed here because Substring(0, 2) throws on an empty string.
                If Haigo2.Substring(0, 2) = "<>" Then
                    Haigo2 = Haigo2.Remove(0, 2)
                End If
            End If
        Catch ex As Exception
            ' A failure here, for example a combo text without a comma or a name shorter than
            ' JikaAddWord, ends the click before File2 is opened for writing. Haigo and Haigo2
            ' keep their partial values until the next click clears them.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            ' PERORG marks the unit of the amounts: % when RadioButton1 is checked, g otherwise.
            ' It is stored as field 12.
            If RadioButton1.Checked Then
                ' PERORG is not a local variable; it keeps this value after the click. In the
                ' record it is always % or g.
                PERORG = "%"
            Else
                PERORG = "g"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            ' All three strings stay empty unless one of the two image sources is set, and that is
            ' how a product without an image appears in fields 7 to 9.
            Dim ImageWidthText As String = ""
            Dim ImageHeightText As String = ""
            Dim ImageExtText As String = ""

            ' TextBox25 takes precedence over TextBox54. When both are empty, fields 7 to 9 stay
            ' blank and no image is copied.
            If TextBox25.Text <> "" Then
                ' TextBox22 to TextBox24 are copied into fields 7 to 9 without checks. TextBox24
                ' is also the suffix of the copied image's file name further down, so field 9 and
                ' that name always share the same text.
                ImageWidthText = TextBox22.Text
                ImageHeightText = TextBox23.Text
                ImageExtText = TextBox24.Text
            ElseIf TextBox54.Text <> "" Then
                ' The second source works the same way. TextBox53 becomes both field 9 and the
                ' suffix of the image file name.
                ImageWidthText = TextBox51.Text
                ImageHeightText = TextBox52.Text
                ImageExtText = TextBox53.Text
            End If


            ' zei starts at 0, so an unrecognised rate leaves the price unchanged in both
            ' conversions: the first adds 0 times the price, and the second divides by 1.
            Dim zei As Decimal = 0
            Dim newshouhizeiritsu As String = ""

            ' zei is a Decimal fraction: 0.1 for 10% and 0.08 for 8%. Only these two exact combo
            ' texts are recognised. Any other text leaves zei at 0 and newshouhizeiritsu empty, so
            ' field 18 is blank. newshouhizeiritsu holds the fraction as text, such as "0.08", not
            ' the percent label.
            If ComboBox30.Text = "10%" Then
                ' 1 / 10 is computed as Double and converted to Decimal on assignment, which gives
                ' 0.1. The next line turns that Decimal into text for field 18.
                zei = 1 / 10
                newshouhizeiritsu = zei
            ElseIf ComboBox30.Text = "8%" Then
                ' 8 / 100 gives 0.08 in the same way. These two branches are the only places where
                ' newshouhizeiritsu gets a value.
                zei = 8 / 100
                newshouhizeiritsu = zei
            End If

            Dim DerivedPrice As Decimal = 0
            Dim RoundedPrice As Decimal = 0
            Dim DerivedPriceText As String = ""

            ' With Config1 set to 税抜き or empty, the entered price is taken as excluding tax and
            ' the stored price adds the tax: 1000 at 10% gives 1100. With 税込み, the entered price
            ' includes tax and the stored price removes it: 1000 at 10% gives 909.0909…, rounded
            ' below to 909.09. Any other Config1 value leaves DerivedPrice at 0. With no recognised
            ' rate, zei is 0 and the price passes through unchanged.
            If TextBox26.Text <> "" Then
                If Config1 = "税抜き" Or Config1 = "" Then
                    ' The arithmetic runs in Double, and the result is converted to Decimal on
                    ' assignment. Example: 500 at 8% gives 500 + 40 = 540.
                    DerivedPrice = CDbl(TextBox26.Text) + CDbl(TextBox26.Text) * CDbl(zei)
                ElseIf Config1 = "税込み" Then
                    ' zei + 1 is added in Decimal first, giving 1.1 for 10% or 1.08 for 8%, and
                    ' the division then runs in Double. Example: 540 at 8% with tax included gives
                    ' 500.
                    DerivedPrice = CDbl(TextBox26.Text) / CDbl(zei + 1)
                End If
                ' Rounds to two decimal places, halves away from zero. Example: 1000 at 8% with
                ' tax included gives 925.925…, which becomes 925.93; a value of 0.125 would become
                ' 0.13, not 0.12.
                RoundedPrice = Math.Round(DerivedPrice, 2, MidpointRounding.AwayFromZero)
                ' The value goes to text and back, once as Double and once as Decimal. CStr and
                ' Parse both use the current culture, so the round trip keeps the same number. The
                ' final Decimal becomes the text stored in field 17.
                RoundedPrice = Double.Parse(CStr(RoundedPrice))
                RoundedPrice = Decimal.Parse(CStr(RoundedPrice))
                ' DerivedPriceText is empty when no price is given, so field 17 is blank for products
                ' without a price.
                DerivedPriceText = RoundedPrice
            Else
                DerivedPriceText = ""
            End If

            Dim FoodLabel As String = ""

            ' Same line-break handling as the four boxes above. These boxes go into field 19.
            TextBox59.Text = Replace(TextBox59.Text, vbCrLf, "<br>")
            TextBox60.Text = Replace(TextBox60.Text, vbCrLf, "<br>")
            TextBox61.Text = Replace(TextBox61.Text, vbCrLf, "<br>")
            TextBox62.Text = Replace(TextBox62.Text, vbCrLf, "<br>")
            TextBox63.Text = Replace(TextBox63.Text, vbCrLf, "<br>")
            TextBox64.Text = Replace(TextBox64.Text, vbCrLf, "<br>")


            ' Seven boxes joined with <> plus a trailing <>, which gives eight parts when split,
            ' the last one empty. The whole block is field 19.
            FoodLabel = TextBox58.Text & "<>" & TextBox59.Text & "<>" & TextBox60.Text & "<>" & TextBox61.Text & "<>" & TextBox62.Text & "<>" & TextBox63.Text & "<>" & TextBox64.Text & "<>"

            ' File number 2 is closed in the Finally below, both on success and on error. Append
            ' adds the line at the end, so earlier records are never rewritten.
            FileOpen(2, File2, OpenMode.Append)
            ' Each product is one line of 28 comma-separated fields: 0 ID, 1 name, 2 to 4 TextBox2
            ' to TextBox4, 5 the main recipe, 6 TextBox20, 7 to 9 the three values from TextBox22
            ' to 24 or TextBox51 to 53, 10 the filling recipe, 11 the entered price, 12 the unit
            ' mark, 13 the category, 14 and 15 TextBox55 and TextBox56, 16 the yield ratio, 17 the
            ' converted price, 18 the tax fraction, 19 the seven-part text block, 20 to 26 empty,
            ' and 27 the fixed text 削除厳禁. Readers find fields by position, so inserting or moving
            ' a field shifts every later one. This is why commas in every free-text box were
            ' turned into full-width commas above.
            PrintLine(2, ID2 & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & Haigo & "," & TextBox20.Text & "," & ImageWidthText & "," & ImageHeightText & "," & ImageExtText & "," & Haigo2 & "," & TextBox26.Text & "," & PERORG & "," & ComboBox29.Text & "," & TextBox55.Text & "," & TextBox56.Text & "," & TextBox57.Text & "," & DerivedPriceText & "," & newshouhizeiritsu & "," & FoodLabel & "," & "," & "," & "," & "," & "," & "," & "," & "削除厳禁")

            ' The boxes get their line breaks back so the form shows the text as typed.
            TextBox3.Text = Replace(TextBox3.Text, "<br>", vbCrLf)
            ' The restore runs only after PrintLine returns. The record keeps <br> while the box
            ' shows real line breaks again.
            TextBox4.Text = Replace(TextBox4.Text, "<br>", vbCrLf)
            TextBox55.Text = Replace(TextBox55.Text, "<br>", vbCrLf)
            TextBox56.Text = Replace(TextBox56.Text, "<br>", vbCrLf)

            ' The food-label boxes are restored the same way. TextBox58 was never converted, so it
            ' is left out here too.
            TextBox59.Text = Replace(TextBox59.Text, "<br>", vbCrLf)
            TextBox60.Text = Replace(TextBox60.Text, "<br>", vbCrLf)
            TextBox61.Text = Replace(TextBox61.Text, "<br>", vbCrLf)
            TextBox62.Text = Replace(TextBox62.Text, "<br>", vbCrLf)
            TextBox63.Text = Replace(TextBox63.Text, "<br>", vbCrLf)
            TextBox64.Text = Replace(TextBox64.Text, "<br>", vbCrLf)

            ' The record has already been appended at this point. If the copy fails, the Catch
            ' shows the error, the line stays in File2, and the Exit Sub there skips the list
            ' refresh. The choice between TextBox25 and TextBox54 must match the one made for
            ' fields 7 to 9, so both places keep the same order.
            If TextBox25.Text <> "" Then
                ' The image is stored under Dir\ItemsImage\ as the ID followed by the TextBox24
                ' text. CopyFile is called without overwrite, so an existing file with that name
                ' would make it throw. That file is therefore sent to the Recycle Bin first.
                If My.Computer.FileSystem.FileExists(Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox24.Text) Then
                    ' Example: for ID2 = 12 and TextBox24 ".jpg" the target is
                    ' Dir\ItemsImage\12.jpg. With UICancelOption.DoNothing, cancelling an error
                    ' dialog does not throw, and a file still in place then makes CopyFile throw.
                    My.Computer.FileSystem.DeleteFile(Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox24.Text, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                End If
                ' In this branch the source path is not checked first, so a missing TextBox25 file
                ' throws into the Catch.
                My.Computer.FileSystem.CopyFile(TextBox25.Text, Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox24.Text)
            ElseIf TextBox54.Text <> "" Then
                ' This mirrors the first branch, with TextBox53 as the suffix, so both sources
                ' produce a name made of the ID and that suffix.
                If My.Computer.FileSystem.FileExists(Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox53.Text) Then
                    My.Computer.FileSystem.DeleteFile(Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox53.Text, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
                End If
                ' In this branch a missing source file is skipped and the success message still
                ' follows.
                If My.Computer.FileSystem.FileExists(TextBox54.Text) Then
                    ' CopyFile leaves the source file where it is. Only the copy under ItemsImage
                    ' carries the product ID in its name.
                    My.Computer.FileSystem.CopyFile(TextBox54.Text, Dir & "\" & "ItemsImage" & "\" & ID2 & TextBox53.Text)
                End If
            End If

            ' This message appears only when the record and any image copy succeeded. File number
            ' 2 is still open while it shows, because FileClose runs in the Finally after it.
            MsgBox("登録しました。", MsgBoxStyle.Information, "お知らせ")
        Catch ex As Exception
            ' The user sees the exception text. The record may already be in File2, and
            ' registering again appends a second record with the next ID.
            MsgBox(ex.Message)

            ' Leaving here skips the list refresh below, even when the record was already
            ' appended.
            Exit Sub
        Finally
            ' The Finally runs on every way out of this block, including the Exit Sub in the
            ' Catch. File2 is therefore closed before Item_Load is called below.
            FileClose(2)
        End Try

        ' Failures in this block are only shown. The record and the image copy are already saved
        ' and are not undone.
        Try
            ' The entry to select is built as ID, comma and name. It uses the name after the
            ' full-width swaps, the same text as fields 0 and 1 of the new record. The selection
            ' depends on ListBox1 holding an item with exactly this text after Item_Load.
            Dim targetID2 As String = ID2 & "," & TextBox1.Text
            ' Form1 is used through its default instance, so the lists changed are those of that
            ' instance. ListBox3 and ListBox5 are emptied before Item_Load runs, so nothing from
            ' the previous state remains in them.
            Form1.ListBox3.Items.Clear()
            Form1.ListBox5.Items.Clear()
            Item_Load()
            ' SelectedItem matches by item equality, so the string must equal an entry exactly,
            ' including the comma and any full-width characters in the name.
            Form1.ListBox1.SelectedItem = targetID2
        Catch ex As Exception
            ' An error here leaves Form1's lists as Item_Load left them, possibly with no item
            ' selected. The registration message has already been shown.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
