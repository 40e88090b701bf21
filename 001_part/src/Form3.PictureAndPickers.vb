Imports System.ComponentModel
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class Form3
    Inherits Form
    ''' <summary>
    ''' Button2 changes no control itself. Every field that a picked file can change is set inside
    ''' OpenFileDialog1_FileOk below.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The dialog result is not checked here, because the picture is loaded in the FileOk
        ' handler.
        OpenFileDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' This runs only after the user confirms a file in the dialog.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The outer Try catches a failure to open the file and any error in the steps after the
        ' image is set. The inner Try guards only the decoding of the bytes.
        Try
            ' FileMode.Open throws when the file is missing or cannot be opened. The outer Catch
            ' then shows the message, and the form is left unchanged.
            Dim myFileStream As New FileStream(OpenFileDialog1.FileName, System.IO.FileMode.Open, FileAccess.Read)
            'PictureBox1に表示する。
            Try
                ' The whole file is read into a byte array and decoded from a MemoryStream. The
                ' image depends on that memory copy, not on myFileStream, so the Finally below can
                ' close the file while PictureBox1 keeps showing the picture. For example, a
                ' 150,000-byte JPEG becomes a 150,000-byte array. CInt(Length) limits this to
                ' files of at most 2,147,483,647 bytes. A longer length overflows CInt, and that
                ' exception lands in the Catch below.
                PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(myFileStream).ReadBytes(CInt(myFileStream.Length))))
            Catch ex As Exception
                ' PictureBox1.Image is assigned only after FromStream returns. A decoding error,
                ' or an overflow from CInt, therefore leaves the old Image object in place.
                MsgBox(ex.Message)
                ' A file that is not a readable image stops here. The Finally still closes the
                ' stream, and the picture and the four info boxes keep their previous values.
                Exit Sub
            Finally
                ' This runs after the image is set, or after the error message is dismissed. The
                ' file is released either way before the handler returns.
                myFileStream.Close()
            End Try
            ' The path is shown only after the image has loaded, so a failed load never shows a
            ' path beside the old picture.
            TextBox21.Text = OpenFileDialog1.FileName
            myFileStream.Close()
            'PictureBoxから幅、高さ、フォーマットの取得テスト
            Dim width, height As Double
            Dim file_type As String
            ' Width and height come from the image just loaded, in pixels. For example, a 640 by
            ' 480 photo shows "640" and "480".
            width = PictureBox1.Image.Width
            height = PictureBox1.Image.Height
            ' GetExtension keeps the dot and the case, so "cake.JPG" gives ".JPG". A name without
            ' an extension gives an empty string.
            file_type = Path.GetExtension(OpenFileDialog1.FileName)
            ' Image.Width and Image.Height are whole numbers held in Doubles, so CStr gives plain
            ' digits with no decimal point.
            TextBox22.Text = CStr(width)
            TextBox23.Text = CStr(height)
            TextBox24.Text = file_type
        Catch caught As Exception
            ' This is reached from the FileStream constructor or from the steps after the inner
            ' Try. In the second case the new picture and path may already be on screen while the
            ' size and type boxes keep whatever they held.
            MsgBox(caught.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This button only closes the form. It clears no field itself.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' This clears the same picture and info boxes that the full reset clears, and leaves the
        ' ingredient lines alone.
        PictureBox1.Image = Nothing
        ' TextBox21 holds the picked path, and TextBox22 to TextBox24 hold the width, height and
        ' extension that OpenFileDialog1_FileOk writes.
        TextBox21.Text = ""
        TextBox22.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
    End Sub
    ''' <summary>
    ''' Full reset. It empties the text fields and the picture group, refills ComboBox29 from
    ''' ItemBunrui, then rebuilds all 32 cost combos from File alone. The combos get the same
    ''' blank-first layout as at load, but File6 is not read, ListBox2 and ListBox3 are left as they
    ''' are, and the trees keep the nodes they got at load. After a reset, the combos can therefore
    ''' offer other choices than the trees beside them.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        'コンボボックス
        ComboBox29.Items.Clear()
        ' ItemBunrui entries are added in their stored order.
        For Each a In ItemBunrui
            ' ComboBox29 was cleared just above, so pressing reset twice does not list the
            ' categories twice.
            ComboBox29.Items.Add(a)
        Next
        ' Slots 1 to 14 each clear three controls: HaigoKind n, ComboBox n and TextBox n+4. For
        ' example, slot 3 clears HaigoKind3, ComboBox3 and TextBox7.
        HaigoKind1.Text = ""
        ComboBox1.Items.Clear()
        TextBox5.Text = ""
        HaigoKind2.Text = ""
        ComboBox2.Items.Clear()
        TextBox6.Text = ""
        HaigoKind3.Text = ""
        ComboBox3.Items.Clear()
        TextBox7.Text = ""
        HaigoKind4.Text = ""
        ComboBox4.Items.Clear()
        TextBox8.Text = ""
        HaigoKind5.Text = ""
        ComboBox5.Items.Clear()
        TextBox9.Text = ""
        HaigoKind6.Text = ""
        ComboBox6.Items.Clear()
        TextBox10.Text = ""
        HaigoKind7.Text = ""
        ComboBox7.Items.Clear()
        TextBox11.Text = ""
        HaigoKind8.Text = ""
        ComboBox8.Items.Clear()
        TextBox12.Text = ""
        HaigoKind9.Text = ""
        ComboBox9.Items.Clear()
        TextBox13.Text = ""
        HaigoKind10.Text = ""
        ComboBox10.Items.Clear()
        TextBox14.Text = ""
        HaigoKind11.Text = ""
        ComboBox11.Items.Clear()
        TextBox15.Text = ""
        HaigoKind12.Text = ""
        ComboBox12.Items.Clear()
        TextBox16.Text = ""
        HaigoKind13.Text = ""
        ComboBox13.Items.Clear()
        TextBox17.Text = ""
        HaigoKind14.Text = ""
        ComboBox14.Items.Clear()
        TextBox18.Text = ""
        '特用２
        HaigoKind15.Text = ""
        ' The six slots from here on use HaigoKind15 to HaigoKind20. They pair with ComboBox15 and
        ' ComboBox15_1 to ComboBox15_5, and with TextBox19 and TextBox19_1 to TextBox19_5, in the
        ' same order.
        ComboBox15.Items.Clear()
        TextBox19.Text = ""
        HaigoKind16.Text = ""
        ComboBox15_1.Items.Clear()
        TextBox19_1.Text = ""
        HaigoKind17.Text = ""
        ComboBox15_2.Items.Clear()
        TextBox19_2.Text = ""
        HaigoKind18.Text = ""
        ComboBox15_3.Items.Clear()
        TextBox19_3.Text = ""
        HaigoKind19.Text = ""
        ComboBox15_4.Items.Clear()
        TextBox19_4.Text = ""
        HaigoKind20.Text = ""
        ComboBox15_5.Items.Clear()
        TextBox19_5.Text = ""

        ' ComboBox16 to ComboBox27 each have two text boxes, TextBox26 to TextBox49 in pairs, and
        ' no HaigoKind field.
        ComboBox16.Items.Clear()
        ' ComboBox n pairs with TextBox 2n-6 and TextBox 2n-5. For example, ComboBox20 goes with
        ' TextBox34 and TextBox35, and ComboBox27 with TextBox48 and TextBox49.
        TextBox26.Text = ""
        TextBox27.Text = ""
        ComboBox17.Items.Clear()
        TextBox28.Text = ""
        TextBox29.Text = ""
        ComboBox18.Items.Clear()
        TextBox30.Text = ""
        TextBox31.Text = ""
        ComboBox19.Items.Clear()
        TextBox32.Text = ""
        TextBox33.Text = ""
        ComboBox20.Items.Clear()
        TextBox34.Text = ""
        TextBox35.Text = ""
        ComboBox21.Items.Clear()
        TextBox36.Text = ""
        TextBox37.Text = ""
        ComboBox22.Items.Clear()
        TextBox38.Text = ""
        TextBox39.Text = ""
        ComboBox23.Items.Clear()
        TextBox40.Text = ""
        TextBox41.Text = ""
        ComboBox24.Items.Clear()
        TextBox42.Text = ""
        TextBox43.Text = ""
        ComboBox25.Items.Clear()
        TextBox44.Text = ""
        TextBox45.Text = ""
        ComboBox26.Items.Clear()
        TextBox46.Text = ""
        TextBox47.Text = ""
        ComboBox27.Items.Clear()
        TextBox48.Text = ""
        TextBox49.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox20.Text = ""
        TextBox25.Text = ""

        ' The picture group is cleared here with the same five assignments that Button4_Click
        ' makes.
        TextBox21.Text = ""
        TextBox22.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
        PictureBox1.Image = Nothing

        TextBox53.Text = ""
        TextBox54.Text = ""
        TextBox55.Text = ""
        TextBox56.Text = ""
        TextBox57.Text = ""
        TextBox58.Text = ""
        TextBox59.Text = ""

        ' ListBox1 is the source the combo loop below reads, so anything left in it would repeat
        ' every choice.
        ListBox1.Items.Clear()
        ' The blank entries are added before the file rows, so the blank is always the first
        ' choice in each combo. It stays the only choice when the data file is absent or a line
        ' fails.
        ComboBox1.Items.Add("")
        ComboBox2.Items.Add("")
        ComboBox3.Items.Add("")
        ComboBox4.Items.Add("")
        ComboBox5.Items.Add("")
        ComboBox6.Items.Add("")
        ComboBox7.Items.Add("")
        ComboBox8.Items.Add("")
        ComboBox9.Items.Add("")
        ComboBox10.Items.Add("")
        ComboBox11.Items.Add("")
        ComboBox12.Items.Add("")
        ComboBox13.Items.Add("")
        ComboBox14.Items.Add("")
        '特用２
        ComboBox15.Items.Add("")
        ComboBox15_1.Items.Add("")
        ComboBox15_2.Items.Add("")
        ComboBox15_3.Items.Add("")
        ComboBox15_4.Items.Add("")
        ComboBox15_5.Items.Add("")

        ComboBox16.Items.Add("")
        ComboBox17.Items.Add("")
        ComboBox18.Items.Add("")
        ComboBox19.Items.Add("")
        ComboBox20.Items.Add("")
        ComboBox21.Items.Add("")
        ComboBox22.Items.Add("")
        ComboBox23.Items.Add("")
        ComboBox24.Items.Add("")
        ComboBox25.Items.Add("")
        ComboBox26.Items.Add("")
        ComboBox27.Items.Add("")

        'データファイルがあるか？
        If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
            ' The folder is created when it is absent. In that case File cannot exist yet, so the
            ' read below is skipped.
            My.Computer.FileSystem.CreateDirectory(Dir)
        End If
        ' Without the file, ListBox1 stays empty and each combo keeps just its blank entry.
        If My.Computer.FileSystem.FileExists(File) Then
            Try
                ' File number 1 is fixed, so no other file may be open under number 1 while this
                ' runs. The Finally closes it even when a line fails.
                FileOpen(1, File, OpenMode.Input)
                ' On an empty file EOF is true at once. The loop then adds nothing and raises no
                ' error.
                Do Until EOF(1)
                    ' LineInput returns one line without its line break. StrBuff is a shared
                    ' variable that SeihinForm_Load also writes, and here it holds only the latest
                    ' line.
                    StrBuff = LineInput(1)
                    ' Each data line must hold at least seven comma-separated fields. A shorter
                    ' line, including a blank one, raises an index error. The Catch shows it, and
                    ' Exit Sub then leaves ListBox1 with only the rows read so far, every combo
                    ' with only its blank entry, and the radio buttons unchanged.
                    Dim buffer() As String = Split(StrBuff, ",")
                    ' Field 6 goes first, then fields 0 and 1. For example, the line
                    ' "A,B,c,d,e,f,G" becomes "G,A,B". No field can hold a comma, since the line
                    ' was split on commas.
                    ListBox1.Items.Add(buffer(6) & "," & buffer(0) & "," & buffer(1))
                Loop
            Catch caught As Exception
                MsgBox(caught.Message)
                Exit Sub
            Finally
                FileClose(1)
            End Try
        End If
        ' This runs even when no file was read, and then adds nothing.
        For Each s As String In ListBox1.Items
            ' Splitting the list entry again puts file field 0 at buffer(1) and field 1 at
            ' buffer(2), so "G,A,B" gives every combo the choice "A,B". Field 6 stays only in
            ' ListBox1.
            Dim buffer() As String = Split(s, ",")
            ' ListBox1 entries here have three parts, not the four parts built at load, so only
            ' indexes 1 and 2 exist and are read. The combos follow File line by line, with no
            ' grouping of rows by whether field 6 is empty. A code containing J appears without
            ' JikaAddWord added to its name.
            ComboBox1.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox2.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox3.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox4.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox5.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox6.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox7.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox8.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox9.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox10.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox11.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox12.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox13.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox14.Items.Add(buffer(1) & "," & buffer(2))
            '特用
            ComboBox15.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox15_1.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox15_2.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox15_3.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox15_4.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox15_5.Items.Add(buffer(1) & "," & buffer(2))

            ComboBox16.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox17.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox18.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox19.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox20.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox21.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox22.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox23.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox24.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox25.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox26.Items.Add(buffer(1) & "," & buffer(2))
            ComboBox27.Items.Add(buffer(1) & "," & buffer(2))

        Next
        ' RadioButton1 ends up selected and RadioButton2 cleared. Both are set explicitly, so the
        ' result holds whether or not the two share a container.
        Try
            ' Setting Checked raises CheckedChanged, so any handler for these buttons runs here.
            ' An error from it is shown and ends the reset, which has no later steps anyway.
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        Catch caught As Exception
            MsgBox(caught.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Each picker button toggles one tree beside one cost combo. The tree number is always the
    ''' button number minus 5. Button6 to Button20 serve ComboBox1 to ComboBox15, Button21 to
    ''' Button25 serve ComboBox15_1 to ComboBox15_5, and Button26 on serve ComboBox16 on. For
    ''' example, Button27 opens TreeView22 beside ComboBox17.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The tree's Visible flag is the only state of the picker. No other field records whether
        ' it is open.
        If TreeView1.Visible = False Then
            ' Location is in the parent's coordinates, so the tree lines up with the combo only
            ' while both sit in the same container. The tree is placed 20 pixels below the combo's
            ' top, just under its edit box.
            TreeView1.Left = ComboBox1.Location.X
            ' The +20 offset is a fixed pixel count. A combo at Y = 100 gets a tree whose top is
            ' at 120.
            TreeView1.Top = ComboBox1.Location.Y + 20
            ' This tree is 176 pixels wide. TreeView2 to TreeView22 use 172.
            TreeView1.Width = 176
            TreeView1.Visible = True
            ' Focus is what lets the LostFocus handler close the tree when the user clicks
            ' elsewhere. Without it, the tree would close only through the button.
            TreeView1.Focus()
        Else
            ' Hiding through the button skips CollapseAll, so any category the user expanded is
            ' still expanded the next time this tree opens.
            TreeView1.Visible = False
        End If
    End Sub
    Private Sub TreeView1_LostFocus(sender As Object, e As EventArgs) Handles TreeView1.LostFocus
        ' When focus has moved to this line's own button, the tree stays up, so Button6_Click sees
        ' it visible and hides it. Hiding it here would make that click reopen it, and the button
        ' could never close the tree.
        If Button6.Focused = False Then
            TreeView1.CollapseAll()
            TreeView1.Visible = False
        End If
    End Sub
    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        ' The first click of the double-click selects the node, so SelectedNode is the one
        ' clicked. Any node can be picked, including a parent with children, and its text goes
        ' into the combo's Text whether or not it matches a listed item.
        ComboBox1.Text = TreeView1.SelectedNode.Text
        ' Collapsing before hiding means the next opening shows only the top level.
        TreeView1.CollapseAll()
        TreeView1.Visible = False
    End Sub
    ''' <summary>
    ''' Button7 to Button19 repeat the Button6 pattern for ComboBox2 to ComboBox14. Each opens the
    ''' tree numbered five below the button, 20 pixels under the combo.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If TreeView2.Visible = False Then
            TreeView2.Left = ComboBox2.Location.X
            TreeView2.Top = ComboBox2.Location.Y + 20
            TreeView2.Width = 172
            TreeView2.Visible = True
            TreeView2.Focus()
        Else
            TreeView2.Visible = False
        End If
    End Sub
    Private Sub TreeView2_LostFocus(sender As Object, e As EventArgs) Handles TreeView2.LostFocus
        If Button7.Focused = False Then
            TreeView2.CollapseAll()
            TreeView2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The chosen node's text replaces ComboBox2's text. The item list of the combo is not searched
    ''' or changed.
    ''' </summary>
    Private Sub TreeView2_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView2.NodeMouseDoubleClick
        ComboBox2.Text = TreeView2.SelectedNode.Text
        TreeView2.CollapseAll()
        TreeView2.Visible = False
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If TreeView3.Visible = False Then
            TreeView3.Left = ComboBox3.Location.X
            TreeView3.Top = ComboBox3.Location.Y + 20
            TreeView3.Width = 172
            TreeView3.Visible = True
            TreeView3.Focus()
        Else
            TreeView3.Visible = False
        End If
    End Sub
    Private Sub TreeView3_LostFocus(sender As Object, e As EventArgs) Handles TreeView3.LostFocus
        If Button8.Focused = False Then
            TreeView3.CollapseAll()
            TreeView3.Visible = False
        End If
    End Sub
    Private Sub TreeView3_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView3.NodeMouseDoubleClick
        ComboBox3.Text = TreeView3.SelectedNode.Text
        TreeView3.CollapseAll()
        TreeView3.Visible = False
    End Sub
    ''' <summary>
    ''' Button9 opens TreeView4 beside ComboBox4. The same button number minus 5 rule applies.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If TreeView4.Visible = False Then
            TreeView4.Left = ComboBox4.Location.X
            TreeView4.Top = ComboBox4.Location.Y + 20
            TreeView4.Width = 172
            TreeView4.Visible = True
            TreeView4.Focus()
        Else
            TreeView4.Visible = False
        End If
    End Sub
    Private Sub TreeView4_LostFocus(sender As Object, e As EventArgs) Handles TreeView4.LostFocus
        If Button9.Focused = False Then
            TreeView4.CollapseAll()
            TreeView4.Visible = False
        End If
    End Sub
    Private Sub TreeView4_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView4.NodeMouseDoubleClick
        ComboBox4.Text = TreeView4.SelectedNode.Text
        TreeView4.CollapseAll()
        TreeView4.Visible = False
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If TreeView5.Visible = False Then
            TreeView5.Left = ComboBox5.Location.X
            TreeView5.Top = ComboBox5.Location.Y + 20
            TreeView5.Width = 172
            TreeView5.Visible = True
            TreeView5.Focus()
        Else
            TreeView5.Visible = False
        End If
    End Sub
    Private Sub TreeView5_LostFocus(sender As Object, e As EventArgs) Handles TreeView5.LostFocus
        If Button10.Focused = False Then
            TreeView5.CollapseAll()
            TreeView5.Visible = False
        End If
    End Sub
    Private Sub TreeView5_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView5.NodeMouseDoubleClick
        ComboBox5.Text = TreeView5.SelectedNode.Text
        TreeView5.CollapseAll()
        TreeView5.Visible = False
    End Sub
    ''' <summary>
    ''' Button11 and TreeView6 serve ComboBox6, the sixth ingredient slot.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If TreeView6.Visible = False Then
            TreeView6.Left = ComboBox6.Location.X
            TreeView6.Top = ComboBox6.Location.Y + 20
            TreeView6.Width = 172
            TreeView6.Visible = True
            TreeView6.Focus()
        Else
            TreeView6.Visible = False
        End If
    End Sub
    Private Sub TreeView6_LostFocus(sender As Object, e As EventArgs) Handles TreeView6.LostFocus
        If Button11.Focused = False Then
            TreeView6.CollapseAll()
            TreeView6.Visible = False
        End If
    End Sub
    Private Sub TreeView6_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView6.NodeMouseDoubleClick
        ComboBox6.Text = TreeView6.SelectedNode.Text
        TreeView6.CollapseAll()
        TreeView6.Visible = False
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If TreeView7.Visible = False Then
            TreeView7.Left = ComboBox7.Location.X
            TreeView7.Top = ComboBox7.Location.Y + 20
            TreeView7.Width = 172
            TreeView7.Visible = True
            TreeView7.Focus()
        Else
            TreeView7.Visible = False
        End If
    End Sub
    Private Sub TreeView7_LostFocus(sender As Object, e As EventArgs) Handles TreeView7.LostFocus
        If Button12.Focused = False Then
            TreeView7.CollapseAll()
            TreeView7.Visible = False
        End If
    End Sub
    Private Sub TreeView7_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView7.NodeMouseDoubleClick
        ComboBox7.Text = TreeView7.SelectedNode.Text
        TreeView7.CollapseAll()
        TreeView7.Visible = False
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If TreeView8.Visible = False Then
            TreeView8.Left = ComboBox8.Location.X
            TreeView8.Top = ComboBox8.Location.Y + 20
            TreeView8.Width = 172
            TreeView8.Visible = True
            TreeView8.Focus()
        Else
            TreeView8.Visible = False
        End If
    End Sub
    Private Sub TreeView8_LostFocus(sender As Object, e As EventArgs) Handles TreeView8.LostFocus
        If Button13.Focused = False Then
            TreeView8.CollapseAll()
            TreeView8.Visible = False
        End If
    End Sub
    Private Sub TreeView8_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView8.NodeMouseDoubleClick
        ComboBox8.Text = TreeView8.SelectedNode.Text
        TreeView8.CollapseAll()
        TreeView8.Visible = False
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If TreeView9.Visible = False Then
            TreeView9.Left = ComboBox9.Location.X
            TreeView9.Top = ComboBox9.Location.Y + 20
            TreeView9.Width = 172
            TreeView9.Visible = True
            TreeView9.Focus()
        Else
            TreeView9.Visible = False
        End If
    End Sub
    Private Sub TreeView9_LostFocus(sender As Object, e As EventArgs) Handles TreeView9.LostFocus
        If Button14.Focused = False Then
            TreeView9.CollapseAll()
            TreeView9.Visible = False
        End If
    End Sub
    Private Sub TreeView9_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView9.NodeMouseDoubleClick
        ComboBox9.Text = TreeView9.SelectedNode.Text
        TreeView9.CollapseAll()
        TreeView9.Visible = False
    End Sub
    ''' <summary>
    ''' Button15 opens TreeView10 for ComboBox10. A second click on the button while the tree is
    ''' shown hides it without collapsing.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        If TreeView10.Visible = False Then
            TreeView10.Left = ComboBox10.Location.X
            TreeView10.Top = ComboBox10.Location.Y + 20
            TreeView10.Width = 172
            TreeView10.Visible = True
            TreeView10.Focus()
        Else
            TreeView10.Visible = False
        End If
    End Sub
    Private Sub TreeView10_LostFocus(sender As Object, e As EventArgs) Handles TreeView10.LostFocus
        If Button15.Focused = False Then
            TreeView10.CollapseAll()
            TreeView10.Visible = False
        End If
    End Sub
    Private Sub TreeView10_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView10.NodeMouseDoubleClick
        ComboBox10.Text = TreeView10.SelectedNode.Text
        TreeView10.CollapseAll()
        TreeView10.Visible = False
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        If TreeView11.Visible = False Then
            TreeView11.Left = ComboBox11.Location.X
            TreeView11.Top = ComboBox11.Location.Y + 20
            TreeView11.Width = 172
            TreeView11.Visible = True
            TreeView11.Focus()
        Else
            TreeView11.Visible = False
        End If
    End Sub
    Private Sub TreeView11_LostFocus(sender As Object, e As EventArgs) Handles TreeView11.LostFocus
        If Button16.Focused = False Then
            TreeView11.CollapseAll()
            TreeView11.Visible = False
        End If
    End Sub
    Private Sub TreeView11_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView11.NodeMouseDoubleClick
        ComboBox11.Text = TreeView11.SelectedNode.Text
        TreeView11.CollapseAll()
        TreeView11.Visible = False
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        If TreeView12.Visible = False Then
            TreeView12.Left = ComboBox12.Location.X
            TreeView12.Top = ComboBox12.Location.Y + 20
            TreeView12.Width = 172
            TreeView12.Visible = True
            TreeView12.Focus()
        Else
            TreeView12.Visible = False
        End If
    End Sub
    Private Sub TreeView12_LostFocus(sender As Object, e As EventArgs) Handles TreeView12.LostFocus
        If Button17.Focused = False Then
            TreeView12.CollapseAll()
            TreeView12.Visible = False
        End If
    End Sub
    Private Sub TreeView12_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView12.NodeMouseDoubleClick
        ComboBox12.Text = TreeView12.SelectedNode.Text
        TreeView12.CollapseAll()
        TreeView12.Visible = False
    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        If TreeView13.Visible = False Then
            TreeView13.Left = ComboBox13.Location.X
            TreeView13.Top = ComboBox13.Location.Y + 20
            TreeView13.Width = 172
            TreeView13.Visible = True
            TreeView13.Focus()
        Else
            TreeView13.Visible = False
        End If
    End Sub
    Private Sub TreeView13_LostFocus(sender As Object, e As EventArgs) Handles TreeView13.LostFocus
        If Button18.Focused = False Then
            TreeView13.CollapseAll()
            TreeView13.Visible = False
        End If
    End Sub
    Private Sub TreeView13_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView13.NodeMouseDoubleClick
        ComboBox13.Text = TreeView13.SelectedNode.Text
        TreeView13.CollapseAll()
        TreeView13.Visible = False
    End Sub
    ''' <summary>
    ''' Button19 is the last of the downward-opening pickers for slots 1 to 14.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        If TreeView14.Visible = False Then
            TreeView14.Left = ComboBox14.Location.X
            TreeView14.Top = ComboBox14.Location.Y + 20
            TreeView14.Width = 172
            TreeView14.Visible = True
            TreeView14.Focus()
        Else
            TreeView14.Visible = False
        End If
    End Sub
    Private Sub TreeView14_LostFocus(sender As Object, e As EventArgs) Handles TreeView14.LostFocus
        If Button19.Focused = False Then
            TreeView14.CollapseAll()
            TreeView14.Visible = False
        End If
    End Sub
    Private Sub TreeView14_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView14.NodeMouseDoubleClick
        ComboBox14.Text = TreeView14.SelectedNode.Text
        TreeView14.CollapseAll()
        TreeView14.Visible = False
    End Sub
    ''' <summary>
    ''' Button20 starts the six pickers for ComboBox15 and ComboBox15_1 to ComboBox15_5 (TreeView15
    ''' to TreeView20). All six open upward.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        If TreeView15.Visible = False Then
            TreeView15.Left = ComboBox15.Location.X
            ' The tree's top sits 250 pixels above the combo, so it opens upward. A tree taller
            ' than 250 pixels covers the combo.
            TreeView15.Top = ComboBox15.Location.Y - 250
            TreeView15.Width = 172
            TreeView15.Visible = True
            TreeView15.Focus()
        Else
            TreeView15.Visible = False
        End If
    End Sub
    Private Sub TreeView15_LostFocus(sender As Object, e As EventArgs) Handles TreeView15.LostFocus
        If Button20.Focused = False Then
            TreeView15.CollapseAll()
            TreeView15.Visible = False
        End If
    End Sub
    Private Sub TreeView15_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView15.NodeMouseDoubleClick
        ComboBox15.Text = TreeView15.SelectedNode.Text
        TreeView15.CollapseAll()
        TreeView15.Visible = False
    End Sub
    ''' <summary>
    ''' From here the combo name no longer carries the tree number. Button23, for example, opens
    ''' TreeView18 beside ComboBox15_3. A ComboBox15_1 at Y = 400 gets a tree whose top is at 150.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If TreeView16.Visible = False Then
            TreeView16.Left = ComboBox15_1.Location.X
            TreeView16.Top = ComboBox15_1.Location.Y - 250
            TreeView16.Width = 172
            TreeView16.Visible = True
            TreeView16.Focus()
        Else
            TreeView16.Visible = False
        End If
    End Sub
    Private Sub TreeView16_LostFocus(sender As Object, e As EventArgs) Handles TreeView16.LostFocus
        If Button21.Focused = False Then
            TreeView16.CollapseAll()
            TreeView16.Visible = False
        End If
    End Sub
    Private Sub TreeView16_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView16.NodeMouseDoubleClick
        ' The text goes to ComboBox15_1, the slot that TreeView16 was placed beside in
        ' Button21_Click.
        ComboBox15_1.Text = TreeView16.SelectedNode.Text
        TreeView16.CollapseAll()
        TreeView16.Visible = False
    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        If TreeView17.Visible = False Then
            TreeView17.Left = ComboBox15_2.Location.X
            TreeView17.Top = ComboBox15_2.Location.Y - 250
            TreeView17.Width = 172
            TreeView17.Visible = True
            TreeView17.Focus()
        Else
            TreeView17.Visible = False
        End If
    End Sub
    Private Sub TreeView17_LostFocus(sender As Object, e As EventArgs) Handles TreeView17.LostFocus
        If Button22.Focused = False Then
            TreeView17.CollapseAll()
            TreeView17.Visible = False
        End If
    End Sub
    Private Sub TreeView17_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView17.NodeMouseDoubleClick
        ComboBox15_2.Text = TreeView17.SelectedNode.Text
        TreeView17.CollapseAll()
        TreeView17.Visible = False
    End Sub
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        If TreeView18.Visible = False Then
            TreeView18.Left = ComboBox15_3.Location.X
            TreeView18.Top = ComboBox15_3.Location.Y - 250
            TreeView18.Width = 172
            TreeView18.Visible = True
            TreeView18.Focus()
        Else
            TreeView18.Visible = False
        End If
    End Sub
    Private Sub TreeView18_LostFocus(sender As Object, e As EventArgs) Handles TreeView18.LostFocus
        If Button23.Focused = False Then
            TreeView18.CollapseAll()
            TreeView18.Visible = False
        End If
    End Sub
    Private Sub TreeView18_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView18.NodeMouseDoubleClick
        ComboBox15_3.Text = TreeView18.SelectedNode.Text
        TreeView18.CollapseAll()
        TreeView18.Visible = False
    End Sub
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        If TreeView19.Visible = False Then
            TreeView19.Left = ComboBox15_4.Location.X
            TreeView19.Top = ComboBox15_4.Location.Y - 250
            TreeView19.Width = 172
            TreeView19.Visible = True
            TreeView19.Focus()
        Else
            TreeView19.Visible = False
        End If
    End Sub
    Private Sub TreeView19_LostFocus(sender As Object, e As EventArgs) Handles TreeView19.LostFocus
        If Button24.Focused = False Then
            TreeView19.CollapseAll()
            TreeView19.Visible = False
        End If
    End Sub
    Private Sub TreeView19_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView19.NodeMouseDoubleClick
        ' TreeView19 writes to ComboBox15_4, matching Button24_Click's placement.
        ComboBox15_4.Text = TreeView19.SelectedNode.Text
        TreeView19.CollapseAll()
        TreeView19.Visible = False
    End Sub
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        If TreeView20.Visible = False Then
            TreeView20.Left = ComboBox15_5.Location.X
            TreeView20.Top = ComboBox15_5.Location.Y - 250
            TreeView20.Width = 172
            TreeView20.Visible = True
            TreeView20.Focus()
        Else
            TreeView20.Visible = False
        End If
    End Sub
    Private Sub TreeView20_LostFocus(sender As Object, e As EventArgs) Handles TreeView20.LostFocus
        If Button25.Focused = False Then
            TreeView20.CollapseAll()
            TreeView20.Visible = False
        End If
    End Sub
    Private Sub TreeView20_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView20.NodeMouseDoubleClick
        ComboBox15_5.Text = TreeView20.SelectedNode.Text
        TreeView20.CollapseAll()
        TreeView20.Visible = False
    End Sub
    ''' <summary>
    ''' From Button26 on, trees open below the combo again. Button26 places TreeView21 at
    ''' ComboBox16's Y plus 20, so a combo at Y = 300 gets a tree top of 320.
    ''' </summary>
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        If TreeView21.Visible = False Then
            TreeView21.Left = ComboBox16.Location.X
            TreeView21.Top = ComboBox16.Location.Y + 20
            TreeView21.Width = 172
            TreeView21.Visible = True
            TreeView21.Focus()
        Else
            TreeView21.Visible = False
        End If
    End Sub
    Private Sub TreeView21_LostFocus(sender As Object, e As EventArgs) Handles TreeView21.LostFocus
        If Button26.Focused = False Then
            TreeView21.CollapseAll()
            TreeView21.Visible = False
        End If
    End Sub
    Private Sub TreeView21_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView21.NodeMouseDoubleClick
        ComboBox16.Text = TreeView21.SelectedNode.Text
        TreeView21.CollapseAll()
        TreeView21.Visible = False
    End Sub
    ''' <summary>
    ''' Button27 pairs with TreeView22 and ComboBox17. From ComboBox16 on, the tree number is the
    ''' combo number plus 5.
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        If TreeView22.Visible = False Then
            TreeView22.Left = ComboBox17.Location.X
            TreeView22.Top = ComboBox17.Location.Y + 20
            TreeView22.Width = 172
            TreeView22.Visible = True
            TreeView22.Focus()
        Else
            TreeView22.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Button27 is the button tested here because it is the one that opens TreeView22. Clicking it
    ''' must not let this handler hide the tree first.
    ''' </summary>
    Private Sub TreeView22_LostFocus(sender As Object, e As EventArgs) Handles TreeView22.LostFocus
        If Button27.Focused = False Then
            TreeView22.CollapseAll()
            TreeView22.Visible = False
        End If
    End Sub
End Class
