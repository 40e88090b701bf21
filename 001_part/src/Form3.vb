' Holds a form's buttons, list boxes, combo boxes, labels and text boxes as WithEvents fields, and
' resets its tree views whenever the form's own surface is clicked. Each click collapses every
' node of TreeView1 through TreeView32 and then hides that tree, so no tree stays open or expanded
' after a click on empty form area.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring these WithEvents lets handlers bind to them through Handles clauses. Friend makes
    ''' them reachable from any code in the same assembly. Each field holds Nothing until a control
    ''' is assigned to it.
    ''' </summary>
    Friend WithEvents Button50 As Button
    Friend WithEvents Button51 As Button
    Friend WithEvents Button52 As Button
    Friend WithEvents Button53 As Button
    Friend WithEvents Button54 As Button
    Friend WithEvents Button55 As Button
    Friend WithEvents Button56 As Button
    Friend WithEvents Button57 As Button
    Friend WithEvents Button58 As Button
    Friend WithEvents Button59 As Button
    Friend WithEvents Button60 As Button
    Friend WithEvents Button61 As Button
    Friend WithEvents Button62 As Button
    Friend WithEvents Button63 As Button
    Friend WithEvents Button64 As Button
    Friend WithEvents Button65 As Button
    Friend WithEvents Button66 As Button
    Friend WithEvents Button67 As Button
    Friend WithEvents Button68 As Button
    Friend WithEvents Button69 As Button
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents ComboBox29 As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents ComboBox30 As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox59 As TextBox

    ''' <summary>
    ''' Handles Me.Click, which WinForms raises for clicks on the form's own client area but not for
    ''' clicks on a child control. Clicking a button, list or text box therefore leaves the trees as
    ''' they are.
    ''' </summary>
    Private Sub Form3_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' The tree is collapsed before it is hidden, so if it is shown again later it opens with
        ' all nodes closed rather than in its earlier expanded state. The same two steps repeat
        ' for each of the 32 trees in turn. If any of these fields is Nothing, its call throws a
        ' NullReferenceException, and every tree after it stays visible.
        TreeView1.CollapseAll()
        TreeView1.Visible = False

        TreeView2.CollapseAll()
        TreeView2.Visible = False


        TreeView3.CollapseAll()
        TreeView3.Visible = False


        TreeView4.CollapseAll()
        TreeView4.Visible = False


        TreeView5.CollapseAll()
        TreeView5.Visible = False


        TreeView6.CollapseAll()
        TreeView6.Visible = False


        TreeView7.CollapseAll()
        TreeView7.Visible = False


        TreeView8.CollapseAll()
        TreeView8.Visible = False


        TreeView9.CollapseAll()
        TreeView9.Visible = False


        TreeView10.CollapseAll()
        TreeView10.Visible = False


        TreeView11.CollapseAll()
        TreeView11.Visible = False


        TreeView12.CollapseAll()
        TreeView12.Visible = False


        TreeView13.CollapseAll()
        TreeView13.Visible = False


        TreeView14.CollapseAll()
        TreeView14.Visible = False


        TreeView15.CollapseAll()
        TreeView15.Visible = False


        TreeView16.CollapseAll()
        TreeView16.Visible = False


        TreeView17.CollapseAll()
        TreeView17.Visible = False


        TreeView18.CollapseAll()
        TreeView18.Visible = False


        TreeView19.CollapseAll()
        TreeView19.Visible = False


        TreeView20.CollapseAll()
        TreeView20.Visible = False


        TreeView21.CollapseAll()
        TreeView21.Visible = False


        TreeView22.CollapseAll()
        TreeView22.Visible = False


        TreeView23.CollapseAll()
        TreeView23.Visible = False


        TreeView24.CollapseAll()
        TreeView24.Visible = False


        TreeView25.CollapseAll()
        TreeView25.Visible = False


        TreeView26.CollapseAll()
        TreeView26.Visible = False


        TreeView27.CollapseAll()
        TreeView27.Visible = False


        TreeView28.CollapseAll()
        TreeView28.Visible = False


        TreeView29.CollapseAll()
        TreeView29.Visible = False


        TreeView30.CollapseAll()
        TreeView30.Visible = False


        TreeView31.CollapseAll()
        TreeView31.Visible = False


        ' This is the last tree handled. The handler names each tree explicitly rather than
        ' looping over a collection, so any further tree needs its own CollapseAll and Visible
        ' pair added here.
        TreeView32.CollapseAll()
        TreeView32.Visible = False

    End Sub

End Class
