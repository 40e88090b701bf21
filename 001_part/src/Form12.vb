''' <summary>
''' Holds the 15 ingredient slots of a home-made ingredient and their search buttons: each S button
''' opens Form15 on its slot (codes 38 to 52).
''' </summary>
Public Class Form12
    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GenzairyoCombo_Load(ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12, ComboBox13, ComboBox14, ComboBox15)
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click
        Form15.Show()
        Form15.TextBox2.Text = CStr(37 + Val(Mid(sender.Name, 7)))
        Form15.Activate()
    End Sub
End Class
