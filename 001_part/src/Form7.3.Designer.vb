Partial Class Form7
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView7 As TreeView
    Friend WithEvents TreeView6 As TreeView
    Friend WithEvents TreeView5 As TreeView
    Friend WithEvents TreeView4 As TreeView
    Friend WithEvents TreeView3 As TreeView
    Friend WithEvents TreeView2 As TreeView
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents TreeView19 As TreeView
    Friend WithEvents TreeView18 As TreeView
    Friend WithEvents TreeView17 As TreeView
    Friend WithEvents TreeView20 As TreeView
    Friend WithEvents TreeView32 As TreeView
    Friend WithEvents TreeView31 As TreeView
    Friend WithEvents TreeView30 As TreeView
    Friend WithEvents TreeView29 As TreeView
    Friend WithEvents TreeView28 As TreeView
    Friend WithEvents TreeView27 As TreeView
    Friend WithEvents TreeView26 As TreeView
    Friend WithEvents TreeView25 As TreeView
    Friend WithEvents TreeView24 As TreeView
    Friend WithEvents TreeView23 As TreeView
    Friend WithEvents TreeView22 As TreeView
    Friend WithEvents TreeView21 As TreeView
    Friend WithEvents Label22 As Label
    Friend WithEvents Button38 As Button
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents Button39 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Button41 As Button
    Friend WithEvents Button42 As Button
    Friend WithEvents Button43 As Button
    Friend WithEvents Button44 As Button
    Friend WithEvents Button45 As Button
    Friend WithEvents Button46 As Button
    Friend WithEvents Button47 As Button
    Friend WithEvents Button48 As Button
End Class
