Partial Class Hlavni
    Inherits System.Windows.Forms.Form

    Friend WithEvents RBVruboV As RadioButton
    Friend WithEvents RBDobroV As RadioButton
    Friend WithEvents ChBZalAdr As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents NUDAdresaFull As NumericUpDown
    Friend WithEvents TBAdrOddel As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents NUDName2 As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents NUDName As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents NUDUcet As NumericUpDown
    Friend WithEvents NUDBanka As NumericUpDown
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents NUDUcetFull As NumericUpDown
    Friend WithEvents TBUcetOddel As TextBox
    Friend WithEvents Label37 As Label
End Class
