Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents VTextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents VTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VButton2 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
