Partial Public Class FlexiStak
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabHome = New System.Windows.Forms.TabPage
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.btnBuy = New System.Windows.Forms.Button
        Me.btnrename = New System.Windows.Forms.Button
        Me.btnnew = New System.Windows.Forms.Button
        Me.btndelete = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnQuizMe = New System.Windows.Forms.Button
        Me.listStaks = New System.Windows.Forms.ListBox
        Me.tabCards = New System.Windows.Forms.TabPage
        Me.lblSearch = New System.Windows.Forms.Label
        Me.lblFilter = New System.Windows.Forms.Label
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.cboStaks = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListAllCards = New System.Windows.Forms.ListBox
        Me.ListCurrentCards = New System.Windows.Forms.ListBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tabNewCard = New System.Windows.Forms.TabPage
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.txtNewAnswer = New System.Windows.Forms.TextBox
        Me.txtNewQuestion = New System.Windows.Forms.TextBox
        Me.tabQuiz = New System.Windows.Forms.TabPage
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.txtNext = New System.Windows.Forms.TextBox
        Me.chkNext = New System.Windows.Forms.CheckBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.txtFlip = New System.Windows.Forms.TextBox
        Me.chkFlip = New System.Windows.Forms.CheckBox
        Me.chkReverse = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDoneQuiz = New System.Windows.Forms.Button
        Me.btnFlipCard = New System.Windows.Forms.Button
        Me.btnNextCard = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tabEditCard = New System.Windows.Forms.TabPage
        Me.Button15 = New System.Windows.Forms.Button
        Me.txtEditAnswer = New System.Windows.Forms.TextBox
        Me.txtEditQuestion = New System.Windows.Forms.TextBox
        Me.txtOrigQuestion = New System.Windows.Forms.TextBox
        Me.Label = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerFlip = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNext = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tabHome.SuspendLayout()
        Me.tabCards.SuspendLayout()
        Me.tabNewCard.SuspendLayout()
        Me.tabQuiz.SuspendLayout()
        Me.tabEditCard.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.tabHome)
        Me.TabControl1.Controls.Add(Me.tabCards)
        Me.TabControl1.Controls.Add(Me.tabNewCard)
        Me.TabControl1.Controls.Add(Me.tabQuiz)
        Me.TabControl1.Controls.Add(Me.tabEditCard)
        Me.TabControl1.Location = New System.Drawing.Point(0, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(592, 392)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'tabHome
        '
        Me.tabHome.Controls.Add(Me.CheckBox1)
        Me.tabHome.Controls.Add(Me.Button8)
        Me.tabHome.Controls.Add(Me.Button7)
        Me.tabHome.Controls.Add(Me.Button6)
        Me.tabHome.Controls.Add(Me.Button5)
        Me.tabHome.Controls.Add(Me.btnBuy)
        Me.tabHome.Controls.Add(Me.btnrename)
        Me.tabHome.Controls.Add(Me.btnnew)
        Me.tabHome.Controls.Add(Me.btndelete)
        Me.tabHome.Controls.Add(Me.Button11)
        Me.tabHome.Controls.Add(Me.btnExit)
        Me.tabHome.Controls.Add(Me.btnQuizMe)
        Me.tabHome.Controls.Add(Me.listStaks)
        Me.tabHome.Location = New System.Drawing.Point(4, 25)
        Me.tabHome.Name = "tabHome"
        Me.tabHome.Size = New System.Drawing.Size(584, 363)
        Me.tabHome.TabIndex = 0
        Me.tabHome.Text = "0"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(32, 192)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(144, 16)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "Show Tips on Startup"
        Me.CheckBox1.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.SteelBlue
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.Location = New System.Drawing.Point(80, 272)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(96, 24)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "More >>"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.SteelBlue
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.Location = New System.Drawing.Point(424, 248)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 24)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "&Help"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.SteelBlue
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.Location = New System.Drawing.Point(32, 216)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 24)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Export"
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.SteelBlue
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.Location = New System.Drawing.Point(104, 216)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 24)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Import"
        Me.Button5.Visible = False
        '
        'btnBuy
        '
        Me.btnBuy.BackColor = System.Drawing.Color.SteelBlue
        Me.btnBuy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnBuy.Location = New System.Drawing.Point(224, 8)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(128, 24)
        Me.btnBuy.TabIndex = 10
        Me.btnBuy.Text = "Register FlexiStak"
        '
        'btnrename
        '
        Me.btnrename.BackColor = System.Drawing.Color.SteelBlue
        Me.btnrename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnrename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrename.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnrename.Location = New System.Drawing.Point(80, 80)
        Me.btnrename.Name = "btnrename"
        Me.btnrename.Size = New System.Drawing.Size(96, 24)
        Me.btnrename.TabIndex = 8
        Me.btnrename.Text = "&Rename Stak"
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.Color.SteelBlue
        Me.btnnew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnnew.Location = New System.Drawing.Point(80, 48)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(96, 24)
        Me.btnnew.TabIndex = 7
        Me.btnnew.Text = "&New Stak"
        '
        'btndelete
        '
        Me.btndelete.BackColor = System.Drawing.Color.SteelBlue
        Me.btndelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btndelete.Location = New System.Drawing.Point(80, 112)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(96, 24)
        Me.btndelete.TabIndex = 9
        Me.btndelete.Text = "&Delete Stak"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.SteelBlue
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button11.Location = New System.Drawing.Point(424, 80)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(96, 24)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Card &Manager"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnExit.Location = New System.Drawing.Point(424, 280)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(96, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&xit"
        '
        'btnQuizMe
        '
        Me.btnQuizMe.BackColor = System.Drawing.Color.SteelBlue
        Me.btnQuizMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuizMe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuizMe.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnQuizMe.Location = New System.Drawing.Point(424, 48)
        Me.btnQuizMe.Name = "btnQuizMe"
        Me.btnQuizMe.Size = New System.Drawing.Size(96, 24)
        Me.btnQuizMe.TabIndex = 1
        Me.btnQuizMe.Text = "&Quiz Me!"
        '
        'listStaks
        '
        Me.listStaks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.listStaks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listStaks.Location = New System.Drawing.Point(184, 40)
        Me.listStaks.Name = "listStaks"
        Me.listStaks.Size = New System.Drawing.Size(232, 275)
        Me.listStaks.Sorted = True
        Me.listStaks.TabIndex = 4
        '
        'tabCards
        '
        Me.tabCards.Controls.Add(Me.lblSearch)
        Me.tabCards.Controls.Add(Me.lblFilter)
        Me.tabCards.Controls.Add(Me.cboFilter)
        Me.tabCards.Controls.Add(Me.txtSearch)
        Me.tabCards.Controls.Add(Me.Button12)
        Me.tabCards.Controls.Add(Me.Button9)
        Me.tabCards.Controls.Add(Me.cboStaks)
        Me.tabCards.Controls.Add(Me.Button10)
        Me.tabCards.Controls.Add(Me.Button4)
        Me.tabCards.Controls.Add(Me.Button3)
        Me.tabCards.Controls.Add(Me.Button2)
        Me.tabCards.Controls.Add(Me.Button1)
        Me.tabCards.Controls.Add(Me.ListAllCards)
        Me.tabCards.Controls.Add(Me.ListCurrentCards)
        Me.tabCards.Controls.Add(Me.Label7)
        Me.tabCards.Controls.Add(Me.Label8)
        Me.tabCards.Location = New System.Drawing.Point(4, 25)
        Me.tabCards.Name = "tabCards"
        Me.tabCards.Size = New System.Drawing.Size(584, 363)
        Me.tabCards.TabIndex = 3
        Me.tabCards.Text = "3"
        '
        'lblSearch
        '
        Me.lblSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(304, 336)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(48, 24)
        Me.lblSearch.TabIndex = 90
        Me.lblSearch.Text = "Search:"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFilter
        '
        Me.lblFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.Location = New System.Drawing.Point(296, 312)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(56, 24)
        Me.lblFilter.TabIndex = 89
        Me.lblFilter.Text = "Filter By:"
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFilter
        '
        Me.cboFilter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cboFilter.Location = New System.Drawing.Point(352, 312)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(152, 21)
        Me.cboFilter.Sorted = True
        Me.cboFilter.TabIndex = 8
        Me.cboFilter.Text = "All Cards"
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSearch.Location = New System.Drawing.Point(352, 336)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(152, 20)
        Me.txtSearch.TabIndex = 9
        Me.txtSearch.Text = ""
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.SteelBlue
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button12.Location = New System.Drawing.Point(512, 128)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(72, 24)
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "More >>"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.SteelBlue
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.Location = New System.Drawing.Point(512, 280)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(72, 24)
        Me.Button9.TabIndex = 7
        Me.Button9.Text = "D&one"
        '
        'cboStaks
        '
        Me.cboStaks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cboStaks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaks.Location = New System.Drawing.Point(80, 8)
        Me.cboStaks.Name = "cboStaks"
        Me.cboStaks.Size = New System.Drawing.Size(136, 21)
        Me.cboStaks.Sorted = True
        Me.cboStaks.TabIndex = 10
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.SteelBlue
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button10.Location = New System.Drawing.Point(512, 64)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(72, 24)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "&Edit"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.Location = New System.Drawing.Point(512, 32)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 24)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Ne&w"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.SteelBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.Location = New System.Drawing.Point(512, 96)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Dele&te"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Location = New System.Drawing.Point(224, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 32)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Remo&ve >>"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Location = New System.Drawing.Point(224, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 32)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Add          <<"
        '
        'ListAllCards
        '
        Me.ListAllCards.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListAllCards.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListAllCards.Location = New System.Drawing.Point(296, 32)
        Me.ListAllCards.Name = "ListAllCards"
        Me.ListAllCards.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListAllCards.Size = New System.Drawing.Size(208, 275)
        Me.ListAllCards.Sorted = True
        Me.ListAllCards.TabIndex = 71
        Me.ListAllCards.TabStop = False
        '
        'ListCurrentCards
        '
        Me.ListCurrentCards.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListCurrentCards.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListCurrentCards.Location = New System.Drawing.Point(8, 32)
        Me.ListCurrentCards.Name = "ListCurrentCards"
        Me.ListCurrentCards.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListCurrentCards.Size = New System.Drawing.Size(208, 275)
        Me.ListCurrentCards.Sorted = True
        Me.ListCurrentCards.TabIndex = 69
        Me.ListCurrentCards.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 32)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "Cards in:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(296, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 32)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "All Cards"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabNewCard
        '
        Me.tabNewCard.Controls.Add(Me.Button16)
        Me.tabNewCard.Controls.Add(Me.Button14)
        Me.tabNewCard.Controls.Add(Me.txtNewAnswer)
        Me.tabNewCard.Controls.Add(Me.txtNewQuestion)
        Me.tabNewCard.Location = New System.Drawing.Point(4, 25)
        Me.tabNewCard.Name = "tabNewCard"
        Me.tabNewCard.Size = New System.Drawing.Size(584, 363)
        Me.tabNewCard.TabIndex = 4
        Me.tabNewCard.Text = "4"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.SteelBlue
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button16.Location = New System.Drawing.Point(472, 296)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(96, 24)
        Me.Button16.TabIndex = 58
        Me.Button16.TabStop = False
        Me.Button16.Text = "Done Creating"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.SteelBlue
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button14.Location = New System.Drawing.Point(472, 264)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(96, 24)
        Me.Button14.TabIndex = 3
        Me.Button14.Text = "Create Card"
        '
        'txtNewAnswer
        '
        Me.txtNewAnswer.AcceptsReturn = True
        Me.txtNewAnswer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNewAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewAnswer.Location = New System.Drawing.Point(124, 189)
        Me.txtNewAnswer.Multiline = True
        Me.txtNewAnswer.Name = "txtNewAnswer"
        Me.txtNewAnswer.Size = New System.Drawing.Size(336, 136)
        Me.txtNewAnswer.TabIndex = 2
        Me.txtNewAnswer.Text = "Type Your Answer Here"
        '
        'txtNewQuestion
        '
        Me.txtNewQuestion.AcceptsReturn = True
        Me.txtNewQuestion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNewQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewQuestion.Location = New System.Drawing.Point(124, 37)
        Me.txtNewQuestion.Multiline = True
        Me.txtNewQuestion.Name = "txtNewQuestion"
        Me.txtNewQuestion.Size = New System.Drawing.Size(336, 136)
        Me.txtNewQuestion.TabIndex = 1
        Me.txtNewQuestion.Text = "Type Your Question Here"
        '
        'tabQuiz
        '
        Me.tabQuiz.Controls.Add(Me.lbl1)
        Me.tabQuiz.Controls.Add(Me.lbl2)
        Me.tabQuiz.Controls.Add(Me.lbl3)
        Me.tabQuiz.Controls.Add(Me.txtNext)
        Me.tabQuiz.Controls.Add(Me.chkNext)
        Me.tabQuiz.Controls.Add(Me.Button13)
        Me.tabQuiz.Controls.Add(Me.txtFlip)
        Me.tabQuiz.Controls.Add(Me.chkFlip)
        Me.tabQuiz.Controls.Add(Me.chkReverse)
        Me.tabQuiz.Controls.Add(Me.Label3)
        Me.tabQuiz.Controls.Add(Me.btnDoneQuiz)
        Me.tabQuiz.Controls.Add(Me.btnFlipCard)
        Me.tabQuiz.Controls.Add(Me.btnNextCard)
        Me.tabQuiz.Controls.Add(Me.Label2)
        Me.tabQuiz.Controls.Add(Me.Label1)
        Me.tabQuiz.Controls.Add(Me.Label5)
        Me.tabQuiz.Controls.Add(Me.Label6)
        Me.tabQuiz.Location = New System.Drawing.Point(4, 25)
        Me.tabQuiz.Name = "tabQuiz"
        Me.tabQuiz.Size = New System.Drawing.Size(584, 363)
        Me.tabQuiz.TabIndex = 1
        Me.tabQuiz.Text = "1"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(408, 200)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(128, 16)
        Me.lbl1.TabIndex = 66
        Me.lbl1.Text = "Automation:"
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(520, 240)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(32, 24)
        Me.lbl2.TabIndex = 65
        Me.lbl2.Text = "sec."
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3
        '
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(520, 216)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(32, 24)
        Me.lbl3.TabIndex = 64
        Me.lbl3.Text = "sec."
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNext
        '
        Me.txtNext.Location = New System.Drawing.Point(488, 216)
        Me.txtNext.Name = "txtNext"
        Me.txtNext.Size = New System.Drawing.Size(32, 20)
        Me.txtNext.TabIndex = 63
        Me.txtNext.TabStop = False
        Me.txtNext.Text = "3"
        Me.txtNext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkNext
        '
        Me.chkNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNext.Location = New System.Drawing.Point(408, 216)
        Me.chkNext.Name = "chkNext"
        Me.chkNext.Size = New System.Drawing.Size(160, 24)
        Me.chkNext.TabIndex = 62
        Me.chkNext.TabStop = False
        Me.chkNext.Text = "Next after"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.SteelBlue
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button13.Location = New System.Drawing.Point(400, 120)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(88, 24)
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "More >>"
        '
        'txtFlip
        '
        Me.txtFlip.Location = New System.Drawing.Point(488, 240)
        Me.txtFlip.Name = "txtFlip"
        Me.txtFlip.Size = New System.Drawing.Size(32, 20)
        Me.txtFlip.TabIndex = 59
        Me.txtFlip.TabStop = False
        Me.txtFlip.Text = "3"
        Me.txtFlip.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkFlip
        '
        Me.chkFlip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFlip.Location = New System.Drawing.Point(408, 240)
        Me.chkFlip.Name = "chkFlip"
        Me.chkFlip.Size = New System.Drawing.Size(160, 24)
        Me.chkFlip.TabIndex = 58
        Me.chkFlip.TabStop = False
        Me.chkFlip.Text = "Flip after"
        '
        'chkReverse
        '
        Me.chkReverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReverse.Location = New System.Drawing.Point(408, 168)
        Me.chkReverse.Name = "chkReverse"
        Me.chkReverse.Size = New System.Drawing.Size(112, 24)
        Me.chkReverse.TabIndex = 57
        Me.chkReverse.TabStop = False
        Me.chkReverse.Text = "Reverse Cards"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Maiandra GD", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(568, 16)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Stak Name Goes Here"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDoneQuiz
        '
        Me.btnDoneQuiz.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDoneQuiz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoneQuiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDoneQuiz.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnDoneQuiz.Location = New System.Drawing.Point(400, 320)
        Me.btnDoneQuiz.Name = "btnDoneQuiz"
        Me.btnDoneQuiz.Size = New System.Drawing.Size(88, 24)
        Me.btnDoneQuiz.TabIndex = 4
        Me.btnDoneQuiz.Text = "Done"
        '
        'btnFlipCard
        '
        Me.btnFlipCard.BackColor = System.Drawing.Color.SteelBlue
        Me.btnFlipCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFlipCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlipCard.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnFlipCard.Location = New System.Drawing.Point(400, 88)
        Me.btnFlipCard.Name = "btnFlipCard"
        Me.btnFlipCard.Size = New System.Drawing.Size(88, 24)
        Me.btnFlipCard.TabIndex = 2
        Me.btnFlipCard.Text = "&Flip Card"
        '
        'btnNextCard
        '
        Me.btnNextCard.BackColor = System.Drawing.Color.SteelBlue
        Me.btnNextCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextCard.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnNextCard.Location = New System.Drawing.Point(400, 56)
        Me.btnNextCard.Name = "btnNextCard"
        Me.btnNextCard.Size = New System.Drawing.Size(88, 24)
        Me.btnNextCard.TabIndex = 1
        Me.btnNextCard.Text = "Next &Card"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 136)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Anwer Goes Here"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 136)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Question Goes Here"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(336, 136)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(336, 136)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabEditCard
        '
        Me.tabEditCard.Controls.Add(Me.Button15)
        Me.tabEditCard.Controls.Add(Me.txtEditAnswer)
        Me.tabEditCard.Controls.Add(Me.txtEditQuestion)
        Me.tabEditCard.Controls.Add(Me.txtOrigQuestion)
        Me.tabEditCard.Location = New System.Drawing.Point(4, 25)
        Me.tabEditCard.Name = "tabEditCard"
        Me.tabEditCard.Size = New System.Drawing.Size(584, 363)
        Me.tabEditCard.TabIndex = 5
        Me.tabEditCard.Text = "5"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.SteelBlue
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button15.Location = New System.Drawing.Point(472, 296)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(88, 24)
        Me.Button15.TabIndex = 3
        Me.Button15.Text = "Done"
        '
        'txtEditAnswer
        '
        Me.txtEditAnswer.AcceptsReturn = True
        Me.txtEditAnswer.AcceptsTab = True
        Me.txtEditAnswer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEditAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEditAnswer.Location = New System.Drawing.Point(124, 189)
        Me.txtEditAnswer.Multiline = True
        Me.txtEditAnswer.Name = "txtEditAnswer"
        Me.txtEditAnswer.Size = New System.Drawing.Size(336, 136)
        Me.txtEditAnswer.TabIndex = 2
        Me.txtEditAnswer.Text = ""
        '
        'txtEditQuestion
        '
        Me.txtEditQuestion.AcceptsReturn = True
        Me.txtEditQuestion.AcceptsTab = True
        Me.txtEditQuestion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEditQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEditQuestion.Location = New System.Drawing.Point(124, 37)
        Me.txtEditQuestion.Multiline = True
        Me.txtEditQuestion.Name = "txtEditQuestion"
        Me.txtEditQuestion.Size = New System.Drawing.Size(336, 136)
        Me.txtEditQuestion.TabIndex = 1
        Me.txtEditQuestion.Text = ""
        '
        'txtOrigQuestion
        '
        Me.txtOrigQuestion.Location = New System.Drawing.Point(160, 96)
        Me.txtOrigQuestion.Name = "txtOrigQuestion"
        Me.txtOrigQuestion.Size = New System.Drawing.Size(96, 20)
        Me.txtOrigQuestion.TabIndex = 58
        Me.txtOrigQuestion.Text = "TextBox1"
        Me.txtOrigQuestion.WordWrap = False
        '
        'Label
        '
        Me.Label.Font = New System.Drawing.Font("Maiandra GD", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(0, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(584, 32)
        Me.Label.TabIndex = 1
        Me.Label.Text = "FlexiStak"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "stak"
        Me.OpenFileDialog1.Filter = "Stak files (*.stak)|*.stak"
        Me.OpenFileDialog1.Title = "Import Stak"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "stak"
        Me.SaveFileDialog1.Filter = "Stak files (*.stak)|*.stak"
        Me.SaveFileDialog1.Title = "Export Stak"
        '
        'FlexiStak
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 399)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 426)
        Me.MinimumSize = New System.Drawing.Size(600, 426)
        Me.Name = "FlexiStak"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FlexiStak"
        Me.TabControl1.ResumeLayout(False)
        Me.tabHome.ResumeLayout(False)
        Me.tabCards.ResumeLayout(False)
        Me.tabNewCard.ResumeLayout(False)
        Me.tabQuiz.ResumeLayout(False)
        Me.tabEditCard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
