Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabgewinde = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtgwaflankenaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwakernaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwaaußenaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwatolleranzaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwaflankeninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwakerninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwaaußeninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwatolleranzinnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwakernlochdurchmesser = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwasteigung = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwiflankenaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwikernaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwiaußenaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwitolleranzaußen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwiflankeninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwikerninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwiaußeninnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwitolleranzinnen = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwikernlochdurchmesser = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwisteigung = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwname = New System.Windows.Forms.MaskedTextBox()
        Me.txtgwtyp = New System.Windows.Forms.ComboBox()
        Me.cmbgewreset = New System.Windows.Forms.Button()
        Me.cmbgewsave = New System.Windows.Forms.Button()
        Me.cmbgewdelete = New System.Windows.Forms.Button()
        Me.cmbgewnew = New System.Windows.Forms.Button()
        Me.lstgewinde = New System.Windows.Forms.ListBox()
        Me.tabmaterial = New System.Windows.Forms.TabPage()
        Me.txtmatmasse = New System.Windows.Forms.ComboBox()
        Me.txtmatlänge = New System.Windows.Forms.ComboBox()
        Me.txtmatdichte = New System.Windows.Forms.MaskedTextBox()
        Me.txtmatname = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMatreset = New System.Windows.Forms.Button()
        Me.cmbMatsave = New System.Windows.Forms.Button()
        Me.cmbMatdel = New System.Windows.Forms.Button()
        Me.cmbMatneu = New System.Windows.Forms.Button()
        Me.lstmat = New System.Windows.Forms.ListBox()
        Me.tabstart = New System.Windows.Forms.TabPage()
        Me.lblFileopen = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbAlibredirSearch = New System.Windows.Forms.Button()
        Me.txtfilepath = New System.Windows.Forms.TextBox()
        Me.Tabmain = New System.Windows.Forms.TabControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabgewinde.SuspendLayout()
        Me.tabmaterial.SuspendLayout()
        Me.tabstart.SuspendLayout()
        Me.Tabmain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabgewinde
        '
        Me.tabgewinde.Controls.Add(Me.Label20)
        Me.tabgewinde.Controls.Add(Me.Label19)
        Me.tabgewinde.Controls.Add(Me.Label18)
        Me.tabgewinde.Controls.Add(Me.Label17)
        Me.tabgewinde.Controls.Add(Me.Label16)
        Me.tabgewinde.Controls.Add(Me.Label15)
        Me.tabgewinde.Controls.Add(Me.Label14)
        Me.tabgewinde.Controls.Add(Me.Label13)
        Me.tabgewinde.Controls.Add(Me.Label12)
        Me.tabgewinde.Controls.Add(Me.Label11)
        Me.tabgewinde.Controls.Add(Me.Label10)
        Me.tabgewinde.Controls.Add(Me.Label9)
        Me.tabgewinde.Controls.Add(Me.Label8)
        Me.tabgewinde.Controls.Add(Me.Label7)
        Me.tabgewinde.Controls.Add(Me.txtgwaflankenaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwakernaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwaaußenaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwatolleranzaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwaflankeninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwakerninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwaaußeninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwatolleranzinnen)
        Me.tabgewinde.Controls.Add(Me.txtgwakernlochdurchmesser)
        Me.tabgewinde.Controls.Add(Me.txtgwasteigung)
        Me.tabgewinde.Controls.Add(Me.txtgwiflankenaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwikernaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwiaußenaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwitolleranzaußen)
        Me.tabgewinde.Controls.Add(Me.txtgwiflankeninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwikerninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwiaußeninnen)
        Me.tabgewinde.Controls.Add(Me.txtgwitolleranzinnen)
        Me.tabgewinde.Controls.Add(Me.txtgwikernlochdurchmesser)
        Me.tabgewinde.Controls.Add(Me.txtgwisteigung)
        Me.tabgewinde.Controls.Add(Me.txtgwname)
        Me.tabgewinde.Controls.Add(Me.txtgwtyp)
        Me.tabgewinde.Controls.Add(Me.cmbgewreset)
        Me.tabgewinde.Controls.Add(Me.cmbgewsave)
        Me.tabgewinde.Controls.Add(Me.cmbgewdelete)
        Me.tabgewinde.Controls.Add(Me.cmbgewnew)
        Me.tabgewinde.Controls.Add(Me.lstgewinde)
        Me.tabgewinde.Location = New System.Drawing.Point(4, 22)
        Me.tabgewinde.Name = "tabgewinde"
        Me.tabgewinde.Padding = New System.Windows.Forms.Padding(3)
        Me.tabgewinde.Size = New System.Drawing.Size(660, 534)
        Me.tabgewinde.TabIndex = 2
        Me.tabgewinde.Text = "Thread"
        Me.tabgewinde.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(477, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "male thread"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(371, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "female thread"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(209, 348)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Male Pitch Diameter"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(209, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Male Minor Diameter"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(209, 296)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Male Major Diameter"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(209, 270)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Male Class"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(209, 244)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Female Pitch Diameter"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(209, 218)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Female Minor Diameter"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(209, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Female Major Diameter"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(209, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Female Class"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(209, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Tap Drill Diameter"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(209, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Pitch"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(209, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(209, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Type"
        '
        'txtgwaflankenaußen
        '
        Me.txtgwaflankenaußen.Location = New System.Drawing.Point(480, 345)
        Me.txtgwaflankenaußen.Name = "txtgwaflankenaußen"
        Me.txtgwaflankenaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwaflankenaußen.TabIndex = 26
        '
        'txtgwakernaußen
        '
        Me.txtgwakernaußen.Location = New System.Drawing.Point(480, 319)
        Me.txtgwakernaußen.Name = "txtgwakernaußen"
        Me.txtgwakernaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwakernaußen.TabIndex = 25
        '
        'txtgwaaußenaußen
        '
        Me.txtgwaaußenaußen.Location = New System.Drawing.Point(480, 293)
        Me.txtgwaaußenaußen.Name = "txtgwaaußenaußen"
        Me.txtgwaaußenaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwaaußenaußen.TabIndex = 24
        '
        'txtgwatolleranzaußen
        '
        Me.txtgwatolleranzaußen.Location = New System.Drawing.Point(480, 267)
        Me.txtgwatolleranzaußen.Name = "txtgwatolleranzaußen"
        Me.txtgwatolleranzaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwatolleranzaußen.TabIndex = 23
        '
        'txtgwaflankeninnen
        '
        Me.txtgwaflankeninnen.Location = New System.Drawing.Point(480, 241)
        Me.txtgwaflankeninnen.Name = "txtgwaflankeninnen"
        Me.txtgwaflankeninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwaflankeninnen.TabIndex = 22
        '
        'txtgwakerninnen
        '
        Me.txtgwakerninnen.Location = New System.Drawing.Point(480, 215)
        Me.txtgwakerninnen.Name = "txtgwakerninnen"
        Me.txtgwakerninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwakerninnen.TabIndex = 21
        '
        'txtgwaaußeninnen
        '
        Me.txtgwaaußeninnen.Location = New System.Drawing.Point(480, 189)
        Me.txtgwaaußeninnen.Name = "txtgwaaußeninnen"
        Me.txtgwaaußeninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwaaußeninnen.TabIndex = 20
        '
        'txtgwatolleranzinnen
        '
        Me.txtgwatolleranzinnen.Location = New System.Drawing.Point(480, 163)
        Me.txtgwatolleranzinnen.Name = "txtgwatolleranzinnen"
        Me.txtgwatolleranzinnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwatolleranzinnen.TabIndex = 19
        '
        'txtgwakernlochdurchmesser
        '
        Me.txtgwakernlochdurchmesser.HidePromptOnLeave = True
        Me.txtgwakernlochdurchmesser.Location = New System.Drawing.Point(480, 137)
        Me.txtgwakernlochdurchmesser.Name = "txtgwakernlochdurchmesser"
        Me.txtgwakernlochdurchmesser.Size = New System.Drawing.Size(100, 20)
        Me.txtgwakernlochdurchmesser.TabIndex = 18
        '
        'txtgwasteigung
        '
        Me.txtgwasteigung.Location = New System.Drawing.Point(480, 111)
        Me.txtgwasteigung.Name = "txtgwasteigung"
        Me.txtgwasteigung.Size = New System.Drawing.Size(100, 20)
        Me.txtgwasteigung.TabIndex = 17
        '
        'txtgwiflankenaußen
        '
        Me.txtgwiflankenaußen.Location = New System.Drawing.Point(374, 345)
        Me.txtgwiflankenaußen.Name = "txtgwiflankenaußen"
        Me.txtgwiflankenaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwiflankenaußen.TabIndex = 16
        '
        'txtgwikernaußen
        '
        Me.txtgwikernaußen.Location = New System.Drawing.Point(374, 319)
        Me.txtgwikernaußen.Name = "txtgwikernaußen"
        Me.txtgwikernaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwikernaußen.TabIndex = 15
        '
        'txtgwiaußenaußen
        '
        Me.txtgwiaußenaußen.Location = New System.Drawing.Point(374, 293)
        Me.txtgwiaußenaußen.Name = "txtgwiaußenaußen"
        Me.txtgwiaußenaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwiaußenaußen.TabIndex = 14
        '
        'txtgwitolleranzaußen
        '
        Me.txtgwitolleranzaußen.Location = New System.Drawing.Point(374, 267)
        Me.txtgwitolleranzaußen.Name = "txtgwitolleranzaußen"
        Me.txtgwitolleranzaußen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwitolleranzaußen.TabIndex = 13
        '
        'txtgwiflankeninnen
        '
        Me.txtgwiflankeninnen.Location = New System.Drawing.Point(374, 241)
        Me.txtgwiflankeninnen.Name = "txtgwiflankeninnen"
        Me.txtgwiflankeninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwiflankeninnen.TabIndex = 12
        '
        'txtgwikerninnen
        '
        Me.txtgwikerninnen.Location = New System.Drawing.Point(374, 215)
        Me.txtgwikerninnen.Name = "txtgwikerninnen"
        Me.txtgwikerninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwikerninnen.TabIndex = 11
        '
        'txtgwiaußeninnen
        '
        Me.txtgwiaußeninnen.Location = New System.Drawing.Point(374, 189)
        Me.txtgwiaußeninnen.Name = "txtgwiaußeninnen"
        Me.txtgwiaußeninnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwiaußeninnen.TabIndex = 10
        '
        'txtgwitolleranzinnen
        '
        Me.txtgwitolleranzinnen.Location = New System.Drawing.Point(374, 163)
        Me.txtgwitolleranzinnen.Name = "txtgwitolleranzinnen"
        Me.txtgwitolleranzinnen.Size = New System.Drawing.Size(100, 20)
        Me.txtgwitolleranzinnen.TabIndex = 9
        '
        'txtgwikernlochdurchmesser
        '
        Me.txtgwikernlochdurchmesser.Location = New System.Drawing.Point(374, 137)
        Me.txtgwikernlochdurchmesser.Name = "txtgwikernlochdurchmesser"
        Me.txtgwikernlochdurchmesser.Size = New System.Drawing.Size(100, 20)
        Me.txtgwikernlochdurchmesser.TabIndex = 8
        '
        'txtgwisteigung
        '
        Me.txtgwisteigung.Location = New System.Drawing.Point(374, 111)
        Me.txtgwisteigung.Name = "txtgwisteigung"
        Me.txtgwisteigung.Size = New System.Drawing.Size(100, 20)
        Me.txtgwisteigung.TabIndex = 7
        '
        'txtgwname
        '
        Me.txtgwname.Location = New System.Drawing.Point(374, 85)
        Me.txtgwname.Name = "txtgwname"
        Me.txtgwname.Size = New System.Drawing.Size(206, 20)
        Me.txtgwname.TabIndex = 6
        '
        'txtgwtyp
        '
        Me.txtgwtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtgwtyp.FormattingEnabled = True
        Me.txtgwtyp.Items.AddRange(New Object() {"UNC (all Units in inch)", "UNF (all Units in inch)", "UNEF (all Units in inch)", "UNS (all Units in inch)", "Metric Grob (all Units in mm)", "Metric Fein (all Units in mm)", "Metric spezial (all Units in mm)", "NPT (all Units in inch)", "User Defined English (all Units in inch)", "User Defined Metric (all Units in mm)"})
        Me.txtgwtyp.Location = New System.Drawing.Point(374, 58)
        Me.txtgwtyp.Name = "txtgwtyp"
        Me.txtgwtyp.Size = New System.Drawing.Size(206, 21)
        Me.txtgwtyp.TabIndex = 5
        '
        'cmbgewreset
        '
        Me.cmbgewreset.Location = New System.Drawing.Point(500, 494)
        Me.cmbgewreset.Name = "cmbgewreset"
        Me.cmbgewreset.Size = New System.Drawing.Size(136, 23)
        Me.cmbgewreset.TabIndex = 4
        Me.cmbgewreset.Text = "Discard"
        Me.cmbgewreset.UseVisualStyleBackColor = True
        '
        'cmbgewsave
        '
        Me.cmbgewsave.Location = New System.Drawing.Point(500, 465)
        Me.cmbgewsave.Name = "cmbgewsave"
        Me.cmbgewsave.Size = New System.Drawing.Size(136, 23)
        Me.cmbgewsave.TabIndex = 3
        Me.cmbgewsave.Text = "Save"
        Me.cmbgewsave.UseVisualStyleBackColor = True
        '
        'cmbgewdelete
        '
        Me.cmbgewdelete.Location = New System.Drawing.Point(200, 494)
        Me.cmbgewdelete.Name = "cmbgewdelete"
        Me.cmbgewdelete.Size = New System.Drawing.Size(136, 23)
        Me.cmbgewdelete.TabIndex = 2
        Me.cmbgewdelete.Text = "Delete"
        Me.cmbgewdelete.UseVisualStyleBackColor = True
        '
        'cmbgewnew
        '
        Me.cmbgewnew.Location = New System.Drawing.Point(200, 465)
        Me.cmbgewnew.Name = "cmbgewnew"
        Me.cmbgewnew.Size = New System.Drawing.Size(136, 23)
        Me.cmbgewnew.TabIndex = 1
        Me.cmbgewnew.Text = "New"
        Me.cmbgewnew.UseVisualStyleBackColor = True
        '
        'lstgewinde
        '
        Me.lstgewinde.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstgewinde.FormattingEnabled = True
        Me.lstgewinde.Location = New System.Drawing.Point(3, 3)
        Me.lstgewinde.Name = "lstgewinde"
        Me.lstgewinde.Size = New System.Drawing.Size(194, 524)
        Me.lstgewinde.TabIndex = 0
        '
        'tabmaterial
        '
        Me.tabmaterial.Controls.Add(Me.txtmatmasse)
        Me.tabmaterial.Controls.Add(Me.txtmatlänge)
        Me.tabmaterial.Controls.Add(Me.txtmatdichte)
        Me.tabmaterial.Controls.Add(Me.txtmatname)
        Me.tabmaterial.Controls.Add(Me.Label6)
        Me.tabmaterial.Controls.Add(Me.Label5)
        Me.tabmaterial.Controls.Add(Me.Label4)
        Me.tabmaterial.Controls.Add(Me.Label3)
        Me.tabmaterial.Controls.Add(Me.cmbMatreset)
        Me.tabmaterial.Controls.Add(Me.cmbMatsave)
        Me.tabmaterial.Controls.Add(Me.cmbMatdel)
        Me.tabmaterial.Controls.Add(Me.cmbMatneu)
        Me.tabmaterial.Controls.Add(Me.lstmat)
        Me.tabmaterial.Location = New System.Drawing.Point(4, 22)
        Me.tabmaterial.Name = "tabmaterial"
        Me.tabmaterial.Padding = New System.Windows.Forms.Padding(3)
        Me.tabmaterial.Size = New System.Drawing.Size(660, 534)
        Me.tabmaterial.TabIndex = 1
        Me.tabmaterial.Text = "Material"
        Me.tabmaterial.UseVisualStyleBackColor = True
        '
        'txtmatmasse
        '
        Me.txtmatmasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtmatmasse.FormattingEnabled = True
        Me.txtmatmasse.Items.AddRange(New Object() {"gram", "kilogram", "lbs"})
        Me.txtmatmasse.Location = New System.Drawing.Point(377, 237)
        Me.txtmatmasse.Name = "txtmatmasse"
        Me.txtmatmasse.Size = New System.Drawing.Size(149, 21)
        Me.txtmatmasse.TabIndex = 12
        '
        'txtmatlänge
        '
        Me.txtmatlänge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtmatlänge.FormattingEnabled = True
        Me.txtmatlänge.Items.AddRange(New Object() {"mm", "cm", "inch", "foot"})
        Me.txtmatlänge.Location = New System.Drawing.Point(377, 210)
        Me.txtmatlänge.Name = "txtmatlänge"
        Me.txtmatlänge.Size = New System.Drawing.Size(149, 21)
        Me.txtmatlänge.TabIndex = 11
        '
        'txtmatdichte
        '
        Me.txtmatdichte.Location = New System.Drawing.Point(377, 184)
        Me.txtmatdichte.Name = "txtmatdichte"
        Me.txtmatdichte.Size = New System.Drawing.Size(83, 20)
        Me.txtmatdichte.TabIndex = 10
        '
        'txtmatname
        '
        Me.txtmatname.Location = New System.Drawing.Point(377, 158)
        Me.txtmatname.Name = "txtmatname"
        Me.txtmatname.Size = New System.Drawing.Size(202, 20)
        Me.txtmatname.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(283, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Mass Unit:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Distance Unit:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(295, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Density:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(302, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Name:"
        '
        'cmbMatreset
        '
        Me.cmbMatreset.Location = New System.Drawing.Point(500, 494)
        Me.cmbMatreset.Name = "cmbMatreset"
        Me.cmbMatreset.Size = New System.Drawing.Size(136, 23)
        Me.cmbMatreset.TabIndex = 4
        Me.cmbMatreset.Text = "Discard"
        Me.cmbMatreset.UseVisualStyleBackColor = True
        '
        'cmbMatsave
        '
        Me.cmbMatsave.Location = New System.Drawing.Point(500, 465)
        Me.cmbMatsave.Name = "cmbMatsave"
        Me.cmbMatsave.Size = New System.Drawing.Size(136, 23)
        Me.cmbMatsave.TabIndex = 3
        Me.cmbMatsave.Text = "Save"
        Me.cmbMatsave.UseVisualStyleBackColor = True
        '
        'cmbMatdel
        '
        Me.cmbMatdel.Location = New System.Drawing.Point(200, 494)
        Me.cmbMatdel.Name = "cmbMatdel"
        Me.cmbMatdel.Size = New System.Drawing.Size(136, 23)
        Me.cmbMatdel.TabIndex = 2
        Me.cmbMatdel.Text = "Delete"
        Me.cmbMatdel.UseVisualStyleBackColor = True
        '
        'cmbMatneu
        '
        Me.cmbMatneu.Location = New System.Drawing.Point(200, 465)
        Me.cmbMatneu.Name = "cmbMatneu"
        Me.cmbMatneu.Size = New System.Drawing.Size(136, 23)
        Me.cmbMatneu.TabIndex = 1
        Me.cmbMatneu.Text = "New"
        Me.cmbMatneu.UseVisualStyleBackColor = True
        '
        'lstmat
        '
        Me.lstmat.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstmat.FormattingEnabled = True
        Me.lstmat.Location = New System.Drawing.Point(3, 3)
        Me.lstmat.Name = "lstmat"
        Me.lstmat.Size = New System.Drawing.Size(194, 524)
        Me.lstmat.TabIndex = 0
        '
        'tabstart
        '
        Me.tabstart.Controls.Add(Me.PictureBox1)
        Me.tabstart.Controls.Add(Me.lblFileopen)
        Me.tabstart.Controls.Add(Me.Label1)
        Me.tabstart.Controls.Add(Me.cmbAlibredirSearch)
        Me.tabstart.Controls.Add(Me.txtfilepath)
        Me.tabstart.Location = New System.Drawing.Point(4, 22)
        Me.tabstart.Name = "tabstart"
        Me.tabstart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabstart.Size = New System.Drawing.Size(660, 534)
        Me.tabstart.TabIndex = 0
        Me.tabstart.Text = "Settings"
        Me.tabstart.UseVisualStyleBackColor = True
        '
        'lblFileopen
        '
        Me.lblFileopen.AutoSize = True
        Me.lblFileopen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileopen.Location = New System.Drawing.Point(499, 494)
        Me.lblFileopen.Name = "lblFileopen"
        Me.lblFileopen.Size = New System.Drawing.Size(0, 13)
        Me.lblFileopen.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 473)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Alibre System files"
        '
        'cmbAlibredirSearch
        '
        Me.cmbAlibredirSearch.Location = New System.Drawing.Point(411, 468)
        Me.cmbAlibredirSearch.Name = "cmbAlibredirSearch"
        Me.cmbAlibredirSearch.Size = New System.Drawing.Size(95, 20)
        Me.cmbAlibredirSearch.TabIndex = 1
        Me.cmbAlibredirSearch.Text = "Browse..."
        Me.cmbAlibredirSearch.UseVisualStyleBackColor = True
        '
        'txtfilepath
        '
        Me.txtfilepath.Location = New System.Drawing.Point(129, 468)
        Me.txtfilepath.Name = "txtfilepath"
        Me.txtfilepath.Size = New System.Drawing.Size(276, 20)
        Me.txtfilepath.TabIndex = 0
        '
        'Tabmain
        '
        Me.Tabmain.Controls.Add(Me.tabmaterial)
        Me.Tabmain.Controls.Add(Me.tabgewinde)
        Me.Tabmain.Controls.Add(Me.tabstart)
        Me.Tabmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabmain.Location = New System.Drawing.Point(0, 0)
        Me.Tabmain.Name = "Tabmain"
        Me.Tabmain.SelectedIndex = 0
        Me.Tabmain.Size = New System.Drawing.Size(668, 560)
        Me.Tabmain.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(-29, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(693, 363)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 560)
        Me.Controls.Add(Me.Tabmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "CalneVan Werteditor für Alibre Design System files"
        Me.tabgewinde.ResumeLayout(False)
        Me.tabgewinde.PerformLayout()
        Me.tabmaterial.ResumeLayout(False)
        Me.tabmaterial.PerformLayout()
        Me.tabstart.ResumeLayout(False)
        Me.tabstart.PerformLayout()
        Me.Tabmain.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
