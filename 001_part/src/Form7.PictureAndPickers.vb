' Event handlers for Form7 that load a picture and run a row of drop-down pickers. A picture
' chosen in OpenFileDialog1 is read into PictureBox1, and its path, pixel width, pixel height and
' extension are written to TextBox25, TextBox22, TextBox23 and TextBox24; Button5 clears these
' fields again. Each of the 32 pickers has three controls: a button, a TreeView that stays hidden
' until needed, and the combo box the tree fills in. The button toggles the tree, losing focus
' hides it, and double-clicking a node copies that node's text into the combo. The only state the
' pickers keep is each tree's Visible flag, which the button, LostFocus and double-click handlers
' all read or set.
Imports 原価計算女王.Module1
Imports System.IO
Imports System.Drawing.Imaging
Imports System.IO.Compression

Partial Public Class Form7
    Inherits Form


    ''' <summary>
    ''' Passes the text of TextBox21 to ItemSakujo exactly as typed. Nothing here checks for empty
    ''' text, and nothing here refreshes other controls afterwards.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ItemSakujo(TextBox21.Text)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The dialog's return value is ignored. The picture is loaded only in the FileOk handler,
        ' which runs just when the user confirms a file, so cancelling the dialog leaves every
        ' field unchanged.
        OpenFileDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Loads the confirmed file and fills in its details. Any failure in opening the file or
    ''' reading the image shows the exception message. In that case PictureBox1 and the four detail
    ''' boxes keep whatever they held before, so a bad file never leaves a half-filled form.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try
            ' Opens the file read-only with FileMode.Open. A missing file, a locked file or denied
            ' access throws here, and the outer Catch reports it.
            Dim da As New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim img_size_w As Double
            Dim img_size_h As Double
            Dim imgext As String

            ' The whole file is copied into a MemoryStream first, so the Bitmap reads from memory
            ' rather than from the file. The file stream can then be closed at once without
            ' breaking the image. CInt on the length throws an OverflowException for files over
            ' about 2 GB, and bytes that are not a known image format make FromStream throw; both
            ' land in the Catch below.
            Try
                ' ローカルファイル表示でいけました。if documnet.tyep pic then /datapic/filename.gif と思い込み、いく日もかかっちゃいました。
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(New IO.BinaryReader(da).ReadBytes(CInt(da.Length))))

            Catch ex As Exception
                ' Shows the decode error and leaves the handler. The earlier picture stays in
                ' PictureBox1, and TextBox25 is not updated.
                MsgBox(ex.Message)
                Exit Sub
            Finally
                ' Finally runs even on the Exit Sub path, so the file handle is released whether
                ' decoding worked or not.
                da.Close()
            End Try
            ' The path is recorded only after the image has decoded, so TextBox25 always names the
            ' file shown in PictureBox1.
            TextBox25.Text = OpenFileDialog1.FileName

            'ファイルがクローズしてから連番を戻さないとロックされた状態になっているためファイル更新できない。
            da.Close()

            ' Size is in pixels, read from the decoded image rather than from the file's metadata.
            ' For example, a 640×480 picture gives 640 and 480, which CStr later turns into the
            ' text "640" and "480".
            img_size_w = PictureBox1.Image.Width
            img_size_h = PictureBox1.Image.Height

            ' GetExtension keeps the leading dot: a path ending in photo.PNG gives ".PNG" with its
            ' case unchanged. A name with no extension gives an empty string, which is then
            ' written to TextBox24.
            imgext = Path.GetExtension(OpenFileDialog1.FileName)

            TextBox22.Text = CStr(img_size_w)
            TextBox23.Text = CStr(img_size_h)
            TextBox24.Text = imgext

        Catch ex As Exception
            ' Catches failures outside the decode step, mainly the FileStream constructor. It
            ' shows only the message and does not change any field.
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closes Form7 itself. No field is checked or saved first.
        Close()
    End Sub

    ''' <summary>
    ''' Resets the picture area. It drops the image reference, blanks the three detail boxes and the
    ''' path box, and also blanks TextBox51 to TextBox54, so all eight boxes go back to empty
    ''' together.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Setting Image to Nothing removes the picture from the box. The Bitmap object is not
        ' disposed here.
        PictureBox1.Image = Nothing
        TextBox22.Text = ""
        TextBox23.Text = ""
        TextBox24.Text = ""
        TextBox25.Text = ""
        TextBox51.Text = ""
        TextBox52.Text = ""
        TextBox53.Text = ""
        TextBox54.Text = ""
    End Sub

    ''' <summary>
    ''' Picker 1 toggles TreeView1 as a drop-down for ComboBox1. It uses the same pattern as every
    ''' picker below it. Each button in the sequence is numbered five above its tree, up to Button20
    ''' with TreeView15.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If TreeView1.Visible = False Then
            ' Location is relative to the combo's parent container. The tree lines up with the
            ' combo only when both controls sit in the same container.
            TreeView1.Left = ComboBox1.Location.X
            ' The tree's top is placed 20 pixels below the combo's top, so it opens just under the
            ' combo. For example, a combo at Y=100 puts the tree at Y=120. Width is fixed at 172
            ' pixels whatever the combo's width.
            TreeView1.Top = ComboBox1.Location.Y + 20
            TreeView1.Width = 172
            TreeView1.Visible = True
            ' The tree must take focus when it opens. Otherwise its LostFocus handler never fires,
            ' and clicking elsewhere would leave the tree showing.
            TreeView1.Focus()
        Else
            ' A second click on the button while the tree is open simply hides it. The expanded
            ' state is not reset here, unlike the LostFocus path.
            TreeView1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides TreeView1 when focus moves anywhere other than Button6. When focus has gone to
    ''' Button6, the tree is left as it is, so Button6_Click alone decides whether to hide or show
    ''' it.
    ''' </summary>
    Private Sub TreeView1_LostFocus(sender As Object, e As EventArgs) Handles TreeView1.LostFocus

        If Button6.Focused = False Then
            ' Collapsing before hiding means the next opening shows only the top-level nodes.
            TreeView1.CollapseAll()
            TreeView1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Takes whatever node is selected, parent or leaf, as the chosen value. The text is not
    ''' checked against ComboBox1's own items.
    ''' </summary>
    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick

        ' The combo gets plain text only. No node Tag or index is passed on, so two nodes with the
        ' same text give the same result.
        ComboBox1.Text = TreeView1.SelectedNode.Text
        TreeView1.CollapseAll()
        ' Hiding the tree here also takes focus away from it. LostFocus may then fire, but it only
        ' collapses and hides the tree again, which changes nothing.
        TreeView1.Visible = False

    End Sub

    ''' <summary>
    ''' Picker 2: Button7 toggles TreeView2 under ComboBox2, 20 pixels below the combo's top.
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

    ''' <summary>
    ''' Hides TreeView2 unless Button7 now has focus. This keeps the button's own toggle from being
    ''' undone.
    ''' </summary>
    Private Sub TreeView2_LostFocus(sender As Object, e As EventArgs) Handles TreeView2.LostFocus

        If Button7.Focused = False Then
            TreeView2.CollapseAll()
            TreeView2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected node's text into ComboBox2, then collapses and hides TreeView2.
    ''' </summary>
    Private Sub TreeView2_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView2.NodeMouseDoubleClick

        ComboBox2.Text = TreeView2.SelectedNode.Text
        TreeView2.CollapseAll()
        TreeView2.Visible = False

    End Sub

    ''' <summary>
    ''' Picker 3: Button8, TreeView3 and ComboBox3, with the same downward placement and 172-pixel
    ''' width.
    ''' </summary>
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

    ''' <summary>
    ''' Focus moving to Button8 is left to Button8_Click; any other focus change closes TreeView3.
    ''' </summary>
    Private Sub TreeView3_LostFocus(sender As Object, e As EventArgs) Handles TreeView3.LostFocus

        If Button8.Focused = False Then
            TreeView3.CollapseAll()
            TreeView3.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes TreeView3's selected text into ComboBox3. Collapsing first keeps the next opening
    ''' short.
    ''' </summary>
    Private Sub TreeView3_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView3.NodeMouseDoubleClick

        ComboBox3.Text = TreeView3.SelectedNode.Text
        TreeView3.CollapseAll()
        TreeView3.Visible = False

    End Sub

    ''' <summary>
    ''' Picker 4: Button9 toggles TreeView4 beneath ComboBox4.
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

    ''' <summary>
    ''' Same close-on-blur rule, with Button9 as the only control that keeps TreeView4 open.
    ''' </summary>
    Private Sub TreeView4_LostFocus(sender As Object, e As EventArgs) Handles TreeView4.LostFocus
        If Button9.Focused = False Then
            TreeView4.CollapseAll()
            TreeView4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox4 receives the node text; the tree closes straight after the choice.
    ''' </summary>
    Private Sub TreeView4_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView4.NodeMouseDoubleClick
        ComboBox4.Text = TreeView4.SelectedNode.Text
        TreeView4.CollapseAll()
        TreeView4.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 5: Button10, TreeView5 and ComboBox5.
    ''' </summary>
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

    ''' <summary>
    ''' TreeView5 closes unless focus went to Button10.
    ''' </summary>
    Private Sub TreeView5_LostFocus(sender As Object, e As EventArgs) Handles TreeView5.LostFocus
        If Button10.Focused = False Then
            TreeView5.CollapseAll()
            TreeView5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox5 from TreeView5's selected node.
    ''' </summary>
    Private Sub TreeView5_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView5.NodeMouseDoubleClick
        ComboBox5.Text = TreeView5.SelectedNode.Text
        TreeView5.CollapseAll()
        TreeView5.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 6: Button11 opens TreeView6 20 pixels below the top of ComboBox6.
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

    ''' <summary>
    ''' Button11 is the exception that keeps TreeView6 open while it takes focus.
    ''' </summary>
    Private Sub TreeView6_LostFocus(sender As Object, e As EventArgs) Handles TreeView6.LostFocus
        If Button11.Focused = False Then
            TreeView6.CollapseAll()
            TreeView6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies into ComboBox6 and closes TreeView6.
    ''' </summary>
    Private Sub TreeView6_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView6.NodeMouseDoubleClick
        ComboBox6.Text = TreeView6.SelectedNode.Text
        TreeView6.CollapseAll()
        TreeView6.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 7: Button12, TreeView7 and ComboBox7.
    ''' </summary>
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

    ''' <summary>
    ''' Closes TreeView7 on blur unless Button12 is focused.
    ''' </summary>
    Private Sub TreeView7_LostFocus(sender As Object, e As EventArgs) Handles TreeView7.LostFocus
        If Button12.Focused = False Then
            TreeView7.CollapseAll()
            TreeView7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox7 takes the selected node's text.
    ''' </summary>
    Private Sub TreeView7_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView7.NodeMouseDoubleClick
        ComboBox7.Text = TreeView7.SelectedNode.Text
        TreeView7.CollapseAll()
        TreeView7.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 8: Button13 toggles TreeView8 for ComboBox8.
    ''' </summary>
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

    ''' <summary>
    ''' Button13 is checked so that its Click, not this handler, settles TreeView8's visibility.
    ''' </summary>
    Private Sub TreeView8_LostFocus(sender As Object, e As EventArgs) Handles TreeView8.LostFocus
        If Button13.Focused = False Then
            TreeView8.CollapseAll()
            TreeView8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets ComboBox8 from TreeView8 and hides the tree.
    ''' </summary>
    Private Sub TreeView8_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView8.NodeMouseDoubleClick
        ComboBox8.Text = TreeView8.SelectedNode.Text
        TreeView8.CollapseAll()
        TreeView8.Visible = False
    End Sub


    ''' <summary>
    ''' Picker 9: Button14, TreeView9 and ComboBox9.
    ''' </summary>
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

    ''' <summary>
    ''' TreeView9 closes on any blur except one to Button14.
    ''' </summary>
    Private Sub TreeView9_LostFocus(sender As Object, e As EventArgs) Handles TreeView9.LostFocus
        If Button14.Focused = False Then
            TreeView9.CollapseAll()
            TreeView9.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The double-clicked value goes to ComboBox9.
    ''' </summary>
    Private Sub TreeView9_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView9.NodeMouseDoubleClick
        ComboBox9.Text = TreeView9.SelectedNode.Text
        TreeView9.CollapseAll()
        TreeView9.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 10: Button15 drops TreeView10 below ComboBox10.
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

    ''' <summary>
    ''' Keeps TreeView10 open only while Button15 has taken focus.
    ''' </summary>
    Private Sub TreeView10_LostFocus(sender As Object, e As EventArgs) Handles TreeView10.LostFocus
        If Button15.Focused = False Then
            TreeView10.CollapseAll()
            TreeView10.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox10 gets the text, then TreeView10 collapses and hides.
    ''' </summary>
    Private Sub TreeView10_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView10.NodeMouseDoubleClick
        ComboBox10.Text = TreeView10.SelectedNode.Text
        TreeView10.CollapseAll()
        TreeView10.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 11: Button16, TreeView11 and ComboBox11.
    ''' </summary>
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

    ''' <summary>
    ''' Blur rule for TreeView11, with Button16 as the exception.
    ''' </summary>
    Private Sub TreeView11_LostFocus(sender As Object, e As EventArgs) Handles TreeView11.LostFocus
        If Button16.Focused = False Then
            TreeView11.CollapseAll()
            TreeView11.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies TreeView11's choice into ComboBox11.
    ''' </summary>
    Private Sub TreeView11_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView11.NodeMouseDoubleClick
        ComboBox11.Text = TreeView11.SelectedNode.Text
        TreeView11.CollapseAll()
        TreeView11.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 12: Button17 opens TreeView12 under ComboBox12.
    ''' </summary>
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

    ''' <summary>
    ''' TreeView12 closes unless focus moved to Button17.
    ''' </summary>
    Private Sub TreeView12_LostFocus(sender As Object, e As EventArgs) Handles TreeView12.LostFocus
        If Button17.Focused = False Then
            TreeView12.CollapseAll()
            TreeView12.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox12 receives the chosen node text.
    ''' </summary>
    Private Sub TreeView12_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView12.NodeMouseDoubleClick
        ComboBox12.Text = TreeView12.SelectedNode.Text
        TreeView12.CollapseAll()
        TreeView12.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 13: Button18, TreeView13 and ComboBox13.
    ''' </summary>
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

    ''' <summary>
    ''' Button18 is the one focus target that does not close TreeView13.
    ''' </summary>
    Private Sub TreeView13_LostFocus(sender As Object, e As EventArgs) Handles TreeView13.LostFocus
        If Button18.Focused = False Then
            TreeView13.CollapseAll()
            TreeView13.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox13 and closes the tree.
    ''' </summary>
    Private Sub TreeView13_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView13.NodeMouseDoubleClick
        ComboBox13.Text = TreeView13.SelectedNode.Text
        TreeView13.CollapseAll()
        TreeView13.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 14: Button19 toggles TreeView14 below ComboBox14.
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

    ''' <summary>
    ''' Closes TreeView14 on blur unless Button19 is focused.
    ''' </summary>
    Private Sub TreeView14_LostFocus(sender As Object, e As EventArgs) Handles TreeView14.LostFocus
        If Button19.Focused = False Then
            TreeView14.CollapseAll()
            TreeView14.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox14 takes TreeView14's selected text.
    ''' </summary>
    Private Sub TreeView14_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView14.NodeMouseDoubleClick
        ComboBox14.Text = TreeView14.SelectedNode.Text
        TreeView14.CollapseAll()
        TreeView14.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 15 opens upward instead of downward. This applies to each of TreeView15 to
    ''' TreeView20.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click

        If TreeView15.Visible = False Then
            TreeView15.Left = ComboBox15.Location.X
            ' The tree's top is set 250 pixels above the combo's top. For example, a combo at
            ' Y=600 puts the tree at Y=350. A tree taller than 250 pixels will overlap the combo
            ' itself.
            TreeView15.Top = ComboBox15.Location.Y - 250
            TreeView15.Width = 172
            TreeView15.Visible = True
            TreeView15.Focus()

        Else
            TreeView15.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same blur rule, with Button20 as the exception.
    ''' </summary>
    Private Sub TreeView15_LostFocus(sender As Object, e As EventArgs) Handles TreeView15.LostFocus
        If Button20.Focused = False Then
            TreeView15.CollapseAll()
            TreeView15.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen text into ComboBox15.
    ''' </summary>
    Private Sub TreeView15_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView15.NodeMouseDoubleClick
        ComboBox15.Text = TreeView15.SelectedNode.Text
        TreeView15.CollapseAll()
        TreeView15.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 16 breaks the plain numbering. Button21 drives TreeView16, but its combo is
    ''' ComboBox15_1, and it also opens 250 pixels above the combo's top.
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

    ''' <summary>
    ''' TreeView16 stays open only while Button21 has focus.
    ''' </summary>
    Private Sub TreeView16_LostFocus(sender As Object, e As EventArgs) Handles TreeView16.LostFocus
        If Button21.Focused = False Then
            TreeView16.CollapseAll()
            TreeView16.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes into ComboBox15_1, not a combo numbered 16.
    ''' </summary>
    Private Sub TreeView16_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView16.NodeMouseDoubleClick
        ComboBox15_1.Text = TreeView16.SelectedNode.Text
        TreeView16.CollapseAll()
        TreeView16.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 17: Button22 opens TreeView17 upward from ComboBox15_2.
    ''' </summary>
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

    ''' <summary>
    ''' Button22 is the exception for TreeView17's blur rule.
    ''' </summary>
    Private Sub TreeView17_LostFocus(sender As Object, e As EventArgs) Handles TreeView17.LostFocus
        If Button22.Focused = False Then
            TreeView17.CollapseAll()
            TreeView17.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox15_2 receives the value.
    ''' </summary>
    Private Sub TreeView17_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView17.NodeMouseDoubleClick
        ComboBox15_2.Text = TreeView17.SelectedNode.Text
        TreeView17.CollapseAll()
        TreeView17.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 18: Button23, TreeView18 and ComboBox15_3, placed 250 pixels above the combo.
    ''' </summary>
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

    ''' <summary>
    ''' Closes TreeView18 unless focus went to Button23.
    ''' </summary>
    Private Sub TreeView18_LostFocus(sender As Object, e As EventArgs) Handles TreeView18.LostFocus
        If Button23.Focused = False Then
            TreeView18.CollapseAll()
            TreeView18.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets ComboBox15_3 from TreeView18.
    ''' </summary>
    Private Sub TreeView18_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView18.NodeMouseDoubleClick
        ComboBox15_3.Text = TreeView18.SelectedNode.Text
        TreeView18.CollapseAll()
        TreeView18.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 19: Button24 toggles TreeView19 above ComboBox15_4.
    ''' </summary>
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

    ''' <summary>
    ''' Button24 keeps TreeView19 open while it takes focus.
    ''' </summary>
    Private Sub TreeView19_LostFocus(sender As Object, e As EventArgs) Handles TreeView19.LostFocus
        If Button24.Focused = False Then
            TreeView19.CollapseAll()
            TreeView19.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox15_4 gets the chosen text.
    ''' </summary>
    Private Sub TreeView19_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView19.NodeMouseDoubleClick
        ComboBox15_4.Text = TreeView19.SelectedNode.Text
        TreeView19.CollapseAll()
        TreeView19.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 20 is the last upward one: Button25, TreeView20 and ComboBox15_5.
    ''' </summary>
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

    ''' <summary>
    ''' Blur closes TreeView20 unless Button25 is focused.
    ''' </summary>
    Private Sub TreeView20_LostFocus(sender As Object, e As EventArgs) Handles TreeView20.LostFocus
        If Button25.Focused = False Then
            TreeView20.CollapseAll()
            TreeView20.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies into ComboBox15_5.
    ''' </summary>
    Private Sub TreeView20_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView20.NodeMouseDoubleClick
        ComboBox15_5.Text = TreeView20.SelectedNode.Text
        TreeView20.CollapseAll()
        TreeView20.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 21 goes back to downward placement, 20 pixels below the combo's top. From here each
    ''' tree pairs with a combo numbered five lower, so TreeView21 fills ComboBox16.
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

    ''' <summary>
    ''' Button26 is the exception for TreeView21.
    ''' </summary>
    Private Sub TreeView21_LostFocus(sender As Object, e As EventArgs) Handles TreeView21.LostFocus
        If Button26.Focused = False Then
            TreeView21.CollapseAll()
            TreeView21.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox16 receives TreeView21's choice.
    ''' </summary>
    Private Sub TreeView21_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView21.NodeMouseDoubleClick
        ComboBox16.Text = TreeView21.SelectedNode.Text
        TreeView21.CollapseAll()
        TreeView21.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 22: Button27, TreeView22 and ComboBox17.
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
    ''' TreeView22 closes unless Button27 has focus.
    ''' </summary>
    Private Sub TreeView22_LostFocus(sender As Object, e As EventArgs) Handles TreeView22.LostFocus
        If Button27.Focused = False Then
            TreeView22.CollapseAll()
            TreeView22.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox17.
    ''' </summary>
    Private Sub TreeView22_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView22.NodeMouseDoubleClick
        ComboBox17.Text = TreeView22.SelectedNode.Text
        TreeView22.CollapseAll()
        TreeView22.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 23: Button28 opens TreeView23 under ComboBox18.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        If TreeView23.Visible = False Then
            TreeView23.Left = ComboBox18.Location.X
            TreeView23.Top = ComboBox18.Location.Y + 20
            TreeView23.Width = 172
            TreeView23.Visible = True
            TreeView23.Focus()
        Else
            TreeView23.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Blur rule for TreeView23, with Button28 exempt.
    ''' </summary>
    Private Sub TreeView23_LostFocus(sender As Object, e As EventArgs) Handles TreeView23.LostFocus
        If Button28.Focused = False Then
            TreeView23.CollapseAll()
            TreeView23.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes into ComboBox18.
    ''' </summary>
    Private Sub TreeView23_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView23.NodeMouseDoubleClick
        ComboBox18.Text = TreeView23.SelectedNode.Text
        TreeView23.CollapseAll()
        TreeView23.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 24: Button29, TreeView24 and ComboBox19.
    ''' </summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        If TreeView24.Visible = False Then
            TreeView24.Left = ComboBox19.Location.X
            TreeView24.Top = ComboBox19.Location.Y + 20
            TreeView24.Width = 172
            TreeView24.Visible = True
            TreeView24.Focus()
        Else
            TreeView24.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' TreeView24 stays open only while Button29 is focused.
    ''' </summary>
    Private Sub TreeView24_LostFocus(sender As Object, e As EventArgs) Handles TreeView24.LostFocus
        If Button29.Focused = False Then
            TreeView24.CollapseAll()
            TreeView24.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox19 takes the node text.
    ''' </summary>
    Private Sub TreeView24_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView24.NodeMouseDoubleClick
        ComboBox19.Text = TreeView24.SelectedNode.Text
        TreeView24.CollapseAll()
        TreeView24.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 25: Button30 toggles TreeView25 for ComboBox20.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        If TreeView25.Visible = False Then
            TreeView25.Left = ComboBox20.Location.X
            TreeView25.Top = ComboBox20.Location.Y + 20
            TreeView25.Width = 172
            TreeView25.Visible = True
            TreeView25.Focus()
        Else
            TreeView25.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes TreeView25 unless focus went to Button30.
    ''' </summary>
    Private Sub TreeView25_LostFocus(sender As Object, e As EventArgs) Handles TreeView25.LostFocus
        If Button30.Focused = False Then
            TreeView25.CollapseAll()
            TreeView25.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets ComboBox20.
    ''' </summary>
    Private Sub TreeView25_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView25.NodeMouseDoubleClick
        ComboBox20.Text = TreeView25.SelectedNode.Text
        TreeView25.CollapseAll()
        TreeView25.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 26: Button31, TreeView26 and ComboBox21.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        If TreeView26.Visible = False Then
            TreeView26.Left = ComboBox21.Location.X
            TreeView26.Top = ComboBox21.Location.Y + 20
            TreeView26.Width = 172
            TreeView26.Visible = True
            TreeView26.Focus()
        Else
            TreeView26.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Button31 is the exception for TreeView26.
    ''' </summary>
    Private Sub TreeView26_LostFocus(sender As Object, e As EventArgs) Handles TreeView26.LostFocus
        If Button31.Focused = False Then
            TreeView26.CollapseAll()
            TreeView26.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies into ComboBox21.
    ''' </summary>
    Private Sub TreeView26_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView26.NodeMouseDoubleClick
        ComboBox21.Text = TreeView26.SelectedNode.Text
        TreeView26.CollapseAll()
        TreeView26.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 27: Button32 drops TreeView27 under ComboBox22.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        If TreeView27.Visible = False Then
            TreeView27.Left = ComboBox22.Location.X
            TreeView27.Top = ComboBox22.Location.Y + 20
            TreeView27.Width = 172
            TreeView27.Visible = True
            TreeView27.Focus()
        Else
            TreeView27.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' TreeView27 closes on blur unless Button32 is focused.
    ''' </summary>
    Private Sub TreeView27_LostFocus(sender As Object, e As EventArgs) Handles TreeView27.LostFocus
        If Button32.Focused = False Then
            TreeView27.CollapseAll()
            TreeView27.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox22 receives the choice.
    ''' </summary>
    Private Sub TreeView27_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView27.NodeMouseDoubleClick
        ComboBox22.Text = TreeView27.SelectedNode.Text
        TreeView27.CollapseAll()
        TreeView27.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 28: Button33, TreeView28 and ComboBox23.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        If TreeView28.Visible = False Then
            TreeView28.Left = ComboBox23.Location.X
            TreeView28.Top = ComboBox23.Location.Y + 20
            TreeView28.Width = 172
            TreeView28.Visible = True
            TreeView28.Focus()
        Else
            TreeView28.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Blur rule with Button33 exempt.
    ''' </summary>
    Private Sub TreeView28_LostFocus(sender As Object, e As EventArgs) Handles TreeView28.LostFocus
        If Button33.Focused = False Then
            TreeView28.CollapseAll()
            TreeView28.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox23 from TreeView28.
    ''' </summary>
    Private Sub TreeView28_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView28.NodeMouseDoubleClick
        ComboBox23.Text = TreeView28.SelectedNode.Text
        TreeView28.CollapseAll()
        TreeView28.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 29: Button34 toggles TreeView29 below ComboBox24.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        If TreeView29.Visible = False Then
            TreeView29.Left = ComboBox24.Location.X
            TreeView29.Top = ComboBox24.Location.Y + 20
            TreeView29.Width = 172
            TreeView29.Visible = True
            TreeView29.Focus()
        Else
            TreeView29.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' TreeView29 stays open only while Button34 has focus.
    ''' </summary>
    Private Sub TreeView29_LostFocus(sender As Object, e As EventArgs) Handles TreeView29.LostFocus
        If Button34.Focused = False Then
            TreeView29.CollapseAll()
            TreeView29.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes into ComboBox24.
    ''' </summary>
    Private Sub TreeView29_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView29.NodeMouseDoubleClick
        ComboBox24.Text = TreeView29.SelectedNode.Text
        TreeView29.CollapseAll()
        TreeView29.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 30: Button35, TreeView30 and ComboBox25.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        If TreeView30.Visible = False Then
            TreeView30.Left = ComboBox25.Location.X
            TreeView30.Top = ComboBox25.Location.Y + 20
            TreeView30.Width = 172
            TreeView30.Visible = True
            TreeView30.Focus()
        Else
            TreeView30.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes TreeView30 unless focus moved to Button35.
    ''' </summary>
    Private Sub TreeView30_LostFocus(sender As Object, e As EventArgs) Handles TreeView30.LostFocus
        If Button35.Focused = False Then
            TreeView30.CollapseAll()
            TreeView30.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox25 takes the selected text.
    ''' </summary>
    Private Sub TreeView30_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView30.NodeMouseDoubleClick
        ComboBox25.Text = TreeView30.SelectedNode.Text
        TreeView30.CollapseAll()
        TreeView30.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 31: Button36 opens TreeView31 under ComboBox26.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        If TreeView31.Visible = False Then
            TreeView31.Left = ComboBox26.Location.X
            TreeView31.Top = ComboBox26.Location.Y + 20
            TreeView31.Width = 172
            TreeView31.Visible = True
            TreeView31.Focus()
        Else
            TreeView31.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Button36 is the exception for TreeView31.
    ''' </summary>
    Private Sub TreeView31_LostFocus(sender As Object, e As EventArgs) Handles TreeView31.LostFocus
        If Button36.Focused = False Then
            TreeView31.CollapseAll()
            TreeView31.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies into ComboBox26.
    ''' </summary>
    Private Sub TreeView31_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView31.NodeMouseDoubleClick
        ComboBox26.Text = TreeView31.SelectedNode.Text
        TreeView31.CollapseAll()
        TreeView31.Visible = False
    End Sub

    ''' <summary>
    ''' Picker 32, the last: Button37 toggles TreeView32 20 pixels below ComboBox27's top.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        If TreeView32.Visible = False Then
            TreeView32.Left = ComboBox27.Location.X
            TreeView32.Top = ComboBox27.Location.Y + 20
            TreeView32.Width = 172
            TreeView32.Visible = True
            TreeView32.Focus()
        Else
            TreeView32.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' TreeView32 closes on any blur except one to Button37.
    ''' </summary>
    Private Sub TreeView32_LostFocus(sender As Object, e As EventArgs) Handles TreeView32.LostFocus
        If Button37.Focused = False Then
            TreeView32.CollapseAll()
            TreeView32.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox27 gets the node text, and the tree is collapsed and hidden like every other
    ''' picker's tree.
    ''' </summary>
    Private Sub TreeView32_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView32.NodeMouseDoubleClick
        ComboBox27.Text = TreeView32.SelectedNode.Text
        TreeView32.CollapseAll()
        TreeView32.Visible = False
    End Sub
End Class
