Partial Class FrmSkirt
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents ChBjiaogang As System.Windows.Forms.CheckBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents TxtJiaoL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents TxtJiaot1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJiaoL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents TxtJiaot2 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents TxtLweldL1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLweldt1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLweldL2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLweldt2 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents RaBdajie As System.Windows.Forms.RadioButton
    Friend WithEvents RaBduijie As System.Windows.Forms.RadioButton
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents TxtDoTop As System.Windows.Forms.TextBox
    Friend WithEvents CobTopTube As System.Windows.Forms.ComboBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents TxtDoBot As System.Windows.Forms.TextBox
    Friend WithEvents CobBotTube As System.Windows.Forms.ComboBox
End Class
