Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tabgewinde As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtgwaflankenaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwakernaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwaaußenaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwatolleranzaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwaflankeninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwakerninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwaaußeninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwatolleranzinnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwakernlochdurchmesser As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwasteigung As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwiflankenaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwikernaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwiaußenaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwitolleranzaußen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwiflankeninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwikerninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwiaußeninnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwitolleranzinnen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwikernlochdurchmesser As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwisteigung As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwname As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtgwtyp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgewreset As System.Windows.Forms.Button
    Friend WithEvents cmbgewsave As System.Windows.Forms.Button
    Friend WithEvents cmbgewdelete As System.Windows.Forms.Button
    Friend WithEvents cmbgewnew As System.Windows.Forms.Button
    Friend WithEvents lstgewinde As System.Windows.Forms.ListBox
    Friend WithEvents tabmaterial As System.Windows.Forms.TabPage
    Friend WithEvents txtmatmasse As System.Windows.Forms.ComboBox
    Friend WithEvents txtmatlänge As System.Windows.Forms.ComboBox

End Class
