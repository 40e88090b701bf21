' Gives Form3 two behaviours: dropdown-style pickers, and copying one text box's value into
' others. Each toggle button shows a TreeView just under its combo box. Double-clicking a node
' puts the node's text in that combo, then the tree collapses and hides. The tree also hides when
' focus leaves it for anything other than its own button. While ComboBox28 reads "分割重量で統一",
' TextBox20's text is copied into the second box of each of twelve box pairs, from 26/27 through
' 48/49. This happens both when TextBox20 changes and when the first box of a pair changes.
' Buttons 38 to 69 each open the Form9 default instance and write their own number into its
' TextBox2.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class bind to these controls. TextBox20
    ''' is the single source whose text the copy handlers spread, and from TextBox26 on, each
    ''' even-numbered box triggers a copy into the odd-numbered box after it.
    ''' </summary>
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    ''' <summary>
    ''' ComboBox17 to ComboBox22 receive node text from TreeView22 to TreeView27 on double-click.
    ''' The handlers fix the pairing: each combo's number is five below its tree's number.
    ''' </summary>
    Friend WithEvents ComboBox17 As ComboBox
    Friend WithEvents ComboBox18 As ComboBox
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents ComboBox22 As ComboBox
    ''' <summary>
    ''' TextBox33 is the target paired with TextBox32. It is overwritten whenever TextBox32 changes,
    ''' or when TextBox20 changes while TextBox32 is non-empty, provided the copy mode is on.
    ''' </summary>
    Friend WithEvents TextBox33 As TextBox

    ''' <summary>
    ''' Double-click commits the selection: the node's Text replaces ComboBox17.Text outright, so
    ''' anything typed there is lost. Parent nodes are taken the same as leaves, because the node's
    ''' level is not checked.
    ''' </summary>
    Private Sub TreeView22_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView22.NodeMouseDoubleClick
        ComboBox17.Text = TreeView22.SelectedNode.Text
        ' Collapsing before hiding means the tree shows only its top-level nodes the next time it
        ' opens.
        TreeView22.CollapseAll()
        TreeView22.Visible = False
    End Sub

    ''' <summary>
    ''' Button28 is a toggle: a hidden TreeView23 is placed and shown, and a visible one is hidden.
    ''' The button's number is ten above its combo's and five above its tree's, which is how
    ''' Button28 pairs with ComboBox18 and TreeView23.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        If TreeView23.Visible = False Then
            ' Location is relative to ComboBox18's container, so the tree lands under the combo
            ' only when both share the same parent. Left takes the combo's X unchanged.
            TreeView23.Left = ComboBox18.Location.X
            ' Example: a combo at Y = 140 puts the tree's top at 160, which is 20 pixels below the
            ' combo's top edge.
            TreeView23.Top = ComboBox18.Location.Y + 20
            ' The width is always 172 pixels, whatever the combo's own width is.
            TreeView23.Width = 172

            TreeView23.Visible = True
            ' Focus goes to the tree so that moving to another control raises the tree's LostFocus
            ' and closes it. Without this, a tree the user never clicked would not close on its
            ' own.
            TreeView23.Focus()
        Else
            TreeView23.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closing on focus loss makes the tree behave like a dropdown list that disappears once the
    ''' user moves elsewhere.
    ''' </summary>
    Private Sub TreeView23_LostFocus(sender As Object, e As EventArgs) Handles TreeView23.LostFocus
        ' When focus has gone to Button28 itself, hiding is left to Button28_Click, whose Else
        ' branch hides the visible tree. Hiding here as well would let that click find the tree
        ' hidden and show it again, so the toggle button could never close it.
        If Button28.Focused = False Then
            TreeView23.CollapseAll()
            TreeView23.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same commit as for TreeView22, but the node text goes into ComboBox18.
    ''' </summary>
    Private Sub TreeView23_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView23.NodeMouseDoubleClick
        ComboBox18.Text = TreeView23.SelectedNode.Text
        TreeView23.CollapseAll()
        TreeView23.Visible = False
    End Sub

    ''' <summary>
    ''' Button29, TreeView24 and ComboBox19 repeat Button28's toggle, focus-loss and double-click
    ''' pattern, with every number raised by one.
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

    Private Sub TreeView24_LostFocus(sender As Object, e As EventArgs) Handles TreeView24.LostFocus
        If Button29.Focused = False Then
            TreeView24.CollapseAll()
            TreeView24.Visible = False
        End If
    End Sub

    Private Sub TreeView24_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView24.NodeMouseDoubleClick
        ComboBox19.Text = TreeView24.SelectedNode.Text
        TreeView24.CollapseAll()
        TreeView24.Visible = False
    End Sub

    ''' <summary>
    ''' Button30 opens TreeView25 under ComboBox20, following the same ten-and-five numbering.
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

    Private Sub TreeView25_LostFocus(sender As Object, e As EventArgs) Handles TreeView25.LostFocus
        If Button30.Focused = False Then
            TreeView25.CollapseAll()
            TreeView25.Visible = False
        End If
    End Sub

    Private Sub TreeView25_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView25.NodeMouseDoubleClick
        ComboBox20.Text = TreeView25.SelectedNode.Text
        TreeView25.CollapseAll()
        TreeView25.Visible = False
    End Sub

    ''' <summary>
    ''' Button31 drives TreeView26, and a double-click writes into ComboBox21.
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

    Private Sub TreeView26_LostFocus(sender As Object, e As EventArgs) Handles TreeView26.LostFocus
        If Button31.Focused = False Then
            TreeView26.CollapseAll()
            TreeView26.Visible = False
        End If
    End Sub

    Private Sub TreeView26_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView26.NodeMouseDoubleClick
        ComboBox21.Text = TreeView26.SelectedNode.Text
        TreeView26.CollapseAll()
        TreeView26.Visible = False
    End Sub

    ''' <summary>
    ''' Button32 drives TreeView27, and a double-click writes into ComboBox22.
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

    Private Sub TreeView27_LostFocus(sender As Object, e As EventArgs) Handles TreeView27.LostFocus
        If Button32.Focused = False Then
            TreeView27.CollapseAll()
            TreeView27.Visible = False
        End If
    End Sub

    Private Sub TreeView27_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView27.NodeMouseDoubleClick
        ComboBox22.Text = TreeView27.SelectedNode.Text
        TreeView27.CollapseAll()
        TreeView27.Visible = False
    End Sub

    ''' <summary>
    ''' Button33, TreeView28 and ComboBox23 continue the same pattern. Each later group up to
    ''' Button37 raises all three numbers by one.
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

    Private Sub TreeView28_LostFocus(sender As Object, e As EventArgs) Handles TreeView28.LostFocus
        If Button33.Focused = False Then
            TreeView28.CollapseAll()
            TreeView28.Visible = False
        End If
    End Sub

    Private Sub TreeView28_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView28.NodeMouseDoubleClick
        ComboBox23.Text = TreeView28.SelectedNode.Text
        TreeView28.CollapseAll()
        TreeView28.Visible = False
    End Sub

    ''' <summary>
    ''' Button34 opens TreeView29 under ComboBox24.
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

    Private Sub TreeView29_LostFocus(sender As Object, e As EventArgs) Handles TreeView29.LostFocus
        If Button34.Focused = False Then
            TreeView29.CollapseAll()
            TreeView29.Visible = False
        End If
    End Sub

    Private Sub TreeView29_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView29.NodeMouseDoubleClick
        ComboBox24.Text = TreeView29.SelectedNode.Text
        TreeView29.CollapseAll()
        TreeView29.Visible = False
    End Sub

    ''' <summary>
    ''' Button35 opens TreeView30 under ComboBox25.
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

    Private Sub TreeView30_LostFocus(sender As Object, e As EventArgs) Handles TreeView30.LostFocus
        If Button35.Focused = False Then
            TreeView30.CollapseAll()
            TreeView30.Visible = False
        End If
    End Sub

    Private Sub TreeView30_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView30.NodeMouseDoubleClick
        ComboBox25.Text = TreeView30.SelectedNode.Text
        TreeView30.CollapseAll()
        TreeView30.Visible = False
    End Sub

    ''' <summary>
    ''' Button36 opens TreeView31 under ComboBox26.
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

    Private Sub TreeView31_LostFocus(sender As Object, e As EventArgs) Handles TreeView31.LostFocus
        If Button36.Focused = False Then
            TreeView31.CollapseAll()
            TreeView31.Visible = False
        End If
    End Sub

    Private Sub TreeView31_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView31.NodeMouseDoubleClick
        ComboBox26.Text = TreeView31.SelectedNode.Text
        TreeView31.CollapseAll()
        TreeView31.Visible = False
    End Sub

    ''' <summary>
    ''' Button37, TreeView32 and ComboBox27 form the last picker group.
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

    Private Sub TreeView32_LostFocus(sender As Object, e As EventArgs) Handles TreeView32.LostFocus
        If Button37.Focused = False Then
            TreeView32.CollapseAll()
            TreeView32.Visible = False
        End If
    End Sub

    Private Sub TreeView32_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView32.NodeMouseDoubleClick
        ComboBox27.Text = TreeView32.SelectedNode.Text
        TreeView32.CollapseAll()
        TreeView32.Visible = False
    End Sub

    ''' <summary>
    ''' Spreads TextBox20's text while the mode is on. Each target box is overwritten only when its
    ''' trigger box (numbered one below it) holds text, so rows with an empty trigger stay
    ''' untouched. Example: TextBox26 holds text and TextBox28 is empty. Typing "12.5" into
    ''' TextBox20 sets TextBox27 to "12.5" and leaves TextBox29 as it was.
    ''' </summary>
    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        ' The mode test is a plain string match against ComboBox28.Text, so the wording must stay
        ' identical to the list item, and any other selection turns off all copying here.
        ' Switching ComboBox28 into this mode copies nothing by itself; copying starts with the
        ' next edit of TextBox20 or a trigger box.
        If ComboBox28.Text = "分割重量で統一" Then
            ' Non-empty means any text, including spaces. Nothing is parsed as a number, and
            ' TextBox20's text is copied as-is, even when it is empty.
            If TextBox26.Text <> "" Then
                TextBox27.Text = TextBox20.Text
            End If
            If TextBox28.Text <> "" Then
                TextBox29.Text = TextBox20.Text
            End If
            If TextBox30.Text <> "" Then
                TextBox31.Text = TextBox20.Text
            End If
            If TextBox32.Text <> "" Then
                TextBox33.Text = TextBox20.Text
            End If
            If TextBox34.Text <> "" Then
                TextBox35.Text = TextBox20.Text
            End If
            If TextBox36.Text <> "" Then
                TextBox37.Text = TextBox20.Text
            End If
            If TextBox38.Text <> "" Then
                TextBox39.Text = TextBox20.Text
            End If
            If TextBox40.Text <> "" Then
                TextBox41.Text = TextBox20.Text
            End If
            If TextBox42.Text <> "" Then
                TextBox43.Text = TextBox20.Text
            End If
            If TextBox44.Text <> "" Then
                TextBox45.Text = TextBox20.Text
            End If
            If TextBox46.Text <> "" Then
                TextBox47.Text = TextBox20.Text
            End If
            If TextBox48.Text <> "" Then
                TextBox49.Text = TextBox20.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Editing a trigger box pulls the current TextBox20 value into its partner straight away, so a
    ''' row filled in after the shared value was set still receives it. Unlike the fan-out above,
    ''' this runs even when the edit empties the trigger box.
    ''' </summary>
    Private Sub TextBox26_TextChanged(sender As Object, e As EventArgs) Handles TextBox26.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            ' Assigning the target raises that box's own TextChanged. None of the handlers here
            ' listen to the odd-numbered targets, so the copy goes only one step.
            TextBox27.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox28_TextChanged(sender As Object, e As EventArgs) Handles TextBox28.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox29.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox30_TextChanged(sender As Object, e As EventArgs) Handles TextBox30.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox31.Text = TextBox20.Text
        End If
    End Sub

    ''' <summary>
    ''' TextBox32 pairs with TextBox33, declared above. The triggers 34 to 48 keep the same
    ''' even-to-odd pairing.
    ''' </summary>
    Private Sub TextBox32_TextChanged(sender As Object, e As EventArgs) Handles TextBox32.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox33.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox34_TextChanged(sender As Object, e As EventArgs) Handles TextBox34.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox35.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox36_TextChanged(sender As Object, e As EventArgs) Handles TextBox36.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox37.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox38_TextChanged(sender As Object, e As EventArgs) Handles TextBox38.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox39.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox40_TextChanged(sender As Object, e As EventArgs) Handles TextBox40.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox41.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox42_TextChanged(sender As Object, e As EventArgs) Handles TextBox42.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox43.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox45.Text = TextBox20.Text
        End If
    End Sub

    Private Sub TextBox46_TextChanged(sender As Object, e As EventArgs) Handles TextBox46.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox47.Text = TextBox20.Text
        End If
    End Sub

    ''' <summary>
    ''' TextBox48/TextBox49 is the last of the twelve pairs, which the fan-out in
    ''' TextBox20_TextChanged also covers. A new pair needs both a handler like this one and an
    ''' entry in that fan-out to behave the same way.
    ''' </summary>
    Private Sub TextBox48_TextChanged(sender As Object, e As EventArgs) Handles TextBox48.TextChanged
        If ComboBox28.Text = "分割重量で統一" Then
            TextBox49.Text = TextBox20.Text
        End If
    End Sub

    ''' <summary>
    ''' Buttons 38 to 69 differ only in the number they write, which is the button's own number as
    ''' text.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        ' Form9 here is the default instance, so every button reuses one window. Show loads it on
        ' first use, so Form9's Load runs before TextBox2 is written and sees the earlier value.
        Form9.Show()
        ' The number is a string such as "38". On an already open Form9 it overwrites the number
        ' left by the previous button, and TextBox2 raises TextChanged only when the text actually
        ' differs.
        Form9.TextBox2.Text = "38"
        ' Activate brings Form9 to the front and gives it focus when it was already open behind
        ' Form3.
        Form9.Activate()
    End Sub

    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        Form9.Show()
        Form9.TextBox2.Text = "39"
        Form9.Activate()
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Form9.Show()
        Form9.TextBox2.Text = "40"
        Form9.Activate()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Form9.Show()
        Form9.TextBox2.Text = "41"
        Form9.Activate()
    End Sub

    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Form9.Show()
        Form9.TextBox2.Text = "42"
        Form9.Activate()
    End Sub

    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        Form9.Show()
        Form9.TextBox2.Text = "43"
        Form9.Activate()
    End Sub

    ''' <summary>
    ''' Example: Button44 writes "44", so whatever reads TextBox2 after this click sees 44 rather
    ''' than the previous button's number.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        Form9.Show()
        Form9.TextBox2.Text = "44"
        Form9.Activate()
    End Sub

    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        Form9.Show()
        Form9.TextBox2.Text = "45"
        Form9.Activate()
    End Sub

    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        Form9.Show()
        Form9.TextBox2.Text = "46"
        Form9.Activate()
    End Sub

    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        Form9.Show()
        Form9.TextBox2.Text = "47"
        Form9.Activate()
    End Sub

    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        Form9.Show()
        Form9.TextBox2.Text = "48"
        Form9.Activate()
    End Sub

    ''' <summary>
    ''' Button49 writes "49" and follows the same Show, write, Activate order.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        Form9.Show()
        Form9.TextBox2.Text = "49"
        Form9.Activate()
    End Sub

    Private Sub Button50_Click(sender As Object, e As EventArgs) Handles Button50.Click
        Form9.Show()
        Form9.TextBox2.Text = "50"
        Form9.Activate()
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Form9.Show()
        Form9.TextBox2.Text = "51"
        Form9.Activate()
    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        Form9.Show()
        Form9.TextBox2.Text = "52"
        Form9.Activate()
    End Sub

    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        Form9.Show()
        Form9.TextBox2.Text = "53"
        Form9.Activate()
    End Sub

    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click
        Form9.Show()
        Form9.TextBox2.Text = "54"
        Form9.Activate()
    End Sub

    Private Sub Button55_Click(sender As Object, e As EventArgs) Handles Button55.Click
        Form9.Show()
        Form9.TextBox2.Text = "55"
        Form9.Activate()
    End Sub

    Private Sub Button56_Click(sender As Object, e As EventArgs) Handles Button56.Click
        Form9.Show()
        Form9.TextBox2.Text = "56"
        Form9.Activate()
    End Sub

    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        Form9.Show()
        Form9.TextBox2.Text = "57"
        Form9.Activate()
    End Sub

    Private Sub Button58_Click(sender As Object, e As EventArgs) Handles Button58.Click
        Form9.Show()
        Form9.TextBox2.Text = "58"
        Form9.Activate()
    End Sub

    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        Form9.Show()
        Form9.TextBox2.Text = "59"
        Form9.Activate()
    End Sub

    ''' <summary>
    ''' Button60 writes "60" into the same field.
    ''' </summary>
    Private Sub Button60_Click(sender As Object, e As EventArgs) Handles Button60.Click
        Form9.Show()
        Form9.TextBox2.Text = "60"
        Form9.Activate()
    End Sub

    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        Form9.Show()
        Form9.TextBox2.Text = "61"
        Form9.Activate()
    End Sub

    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        Form9.Show()
        Form9.TextBox2.Text = "62"
        Form9.Activate()
    End Sub

    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        Form9.Show()
        Form9.TextBox2.Text = "63"
        Form9.Activate()
    End Sub

    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click
        Form9.Show()
        Form9.TextBox2.Text = "64"
        Form9.Activate()
    End Sub

    Private Sub Button65_Click(sender As Object, e As EventArgs) Handles Button65.Click
        Form9.Show()
        Form9.TextBox2.Text = "65"
        Form9.Activate()
    End Sub

    Private Sub Button66_Click(sender As Object, e As EventArgs) Handles Button66.Click
        Form9.Show()
        Form9.TextBox2.Text = "66"
        Form9.Activate()
    End Sub

    Private Sub Button67_Click(sender As Object, e As EventArgs) Handles Button67.Click
        Form9.Show()
        Form9.TextBox2.Text = "67"
        Form9.Activate()
    End Sub

    Private Sub Button68_Click(sender As Object, e As EventArgs) Handles Button68.Click
        Form9.Show()
        Form9.TextBox2.Text = "68"
        Form9.Activate()
    End Sub

    ''' <summary>
    ''' Button69 is the last of the 32 buttons, whose numbers run from 38 without gaps.
    ''' </summary>
    Private Sub Button69_Click(sender As Object, e As EventArgs) Handles Button69.Click
        Form9.Show()
        Form9.TextBox2.Text = "69"
        Form9.Activate()
    End Sub
End Class
