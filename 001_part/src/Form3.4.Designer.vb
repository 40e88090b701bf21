Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView10 As TreeView
    Friend WithEvents TreeView11 As TreeView
    Friend WithEvents TreeView12 As TreeView
    Friend WithEvents TreeView13 As TreeView
    Friend WithEvents TreeView14 As TreeView
    Friend WithEvents TreeView15 As TreeView
    Friend WithEvents TreeView16 As TreeView
    Friend WithEvents TreeView17 As TreeView
    Friend WithEvents TreeView18 As TreeView
    Friend WithEvents TreeView19 As TreeView
    Friend WithEvents TreeView20 As TreeView
    Friend WithEvents TreeView21 As TreeView
    Friend WithEvents TreeView22 As TreeView
    Friend WithEvents TreeView23 As TreeView
    Friend WithEvents TreeView24 As TreeView
    Friend WithEvents TreeView25 As TreeView
    Friend WithEvents TreeView26 As TreeView
    Friend WithEvents TreeView27 As TreeView
    Friend WithEvents TreeView28 As TreeView
    Friend WithEvents TreeView29 As TreeView
    Friend WithEvents TreeView30 As TreeView
    Friend WithEvents TreeView31 As TreeView
    Friend WithEvents TreeView32 As TreeView
    Friend WithEvents ComboBox28 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Button38 As Button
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
    Friend WithEvents Button49 As Button
End Class
