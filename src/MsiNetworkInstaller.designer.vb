Imports System.ComponentModel

Partial Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MsiNetworkInstaller))
        Me.InstallButton2 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.computerListBox2 = New System.Windows.Forms.ListBox
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker9 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker10 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker11 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker12 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker13 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker14 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker15 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker16 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker17 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker18 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker19 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker20 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker21 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker22 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker23 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker24 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker25 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker26 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker27 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker28 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker29 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker30 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker31 = New System.ComponentModel.BackgroundWorker
        Me.AddComputerButton1 = New System.Windows.Forms.Button
        Me.addcomputerTextBox1 = New System.Windows.Forms.TextBox
        Me.MSIFilesListView1 = New System.Windows.Forms.ListView
        Me.chooseMSIButton1 = New System.Windows.Forms.Button
        Me.BackgroundWorker32 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker33 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker34 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker35 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker36 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker37 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker38 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker39 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker40 = New System.ComponentModel.BackgroundWorker
        Me.MSIOpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.RensaButton1 = New System.Windows.Forms.Button
        Me.ClearINstalllogButton1 = New System.Windows.Forms.Button
        Me.ParametersListBox1 = New System.Windows.Forms.ListBox
        Me.ParametersLabel1 = New System.Windows.Forms.Label
        Me.AddparametersButton1 = New System.Windows.Forms.Button
        Me.parametersTextBox1 = New System.Windows.Forms.TextBox
        Me.ClearSelectedparametersButton1 = New System.Windows.Forms.Button
        Me.runningbackgrounds = New System.Windows.Forms.ListBox
        Me.BackgroundTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressListView1 = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.GenerateButton1 = New System.Windows.Forms.Button
        Me.GenerateComputersTextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GenerateComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.savecompButton1 = New System.Windows.Forms.Button
        Me.loadcompButton1 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.InstallingWithLabel = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.InstallingWithAppLabel = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.InstallReadyForparametersLabel40 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.CancelApplicationsButton1 = New System.Windows.Forms.Button
        Me.ClearApplications = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.UninstallButton1 = New System.Windows.Forms.Button
        Me.InstalledAppsListView1 = New System.Windows.Forms.ListView
        Me.RetreiveTextBox1 = New System.Windows.Forms.TextBox
        Me.RetreiveButton1 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button1SaveCompsUNIN = New System.Windows.Forms.Button
        Me.Button1LoadCompsUNIN = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.UninstallcomputerListBox2ListBox1 = New System.Windows.Forms.ListBox
        Me.UninstallButton3 = New System.Windows.Forms.Button
        Me.addUninstallComputersButton2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.addUninstallcomputerTextBox1 = New System.Windows.Forms.TextBox
        Me.SelectedAppLabel8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.addUninstallGenerateButton1 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.addUninstallTextBox1 = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.addUninstallComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ClearUninstalllogButton1Button1 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.UninstallrunningbackgroundsListBox1 = New System.Windows.Forms.ListBox
        Me.UninstallRensaButton1 = New System.Windows.Forms.Button
        Me.UninstallListView1 = New System.Windows.Forms.ListView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.NewpreconfigstatusLabel40 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.UsepreconfigCheckBox1 = New System.Windows.Forms.CheckBox
        Me.DeleteConfigButton2 = New System.Windows.Forms.Button
        Me.SaveConfigsButton1 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.PreconfigSavesTextBox5 = New System.Windows.Forms.TextBox
        Me.PreconfigSavesTextBox4 = New System.Windows.Forms.TextBox
        Me.PreconfigSavesTextBox3 = New System.Windows.Forms.TextBox
        Me.PreconfigSavesTextBox2 = New System.Windows.Forms.TextBox
        Me.PreconfigSavesTextBox1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PreconfigComboBox1 = New System.Windows.Forms.ComboBox
        Me.PreconfigListView1 = New System.Windows.Forms.ListView
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PreconfigTextBox5 = New System.Windows.Forms.TextBox
        Me.PreconfigTextBox4 = New System.Windows.Forms.TextBox
        Me.PreconfigTextBox3 = New System.Windows.Forms.TextBox
        Me.PreconfigTextBox2 = New System.Windows.Forms.TextBox
        Me.PreconfigTextBox1 = New System.Windows.Forms.TextBox
        Me.PreConfigMSIButton2 = New System.Windows.Forms.Button
        Me.AddmypreconfigButton1 = New System.Windows.Forms.Button
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.SaveJoindomainButton3 = New System.Windows.Forms.Button
        Me.savedomainpasswordCheckBox1 = New System.Windows.Forms.CheckBox
        Me.savedomainuserCheckBox1 = New System.Windows.Forms.CheckBox
        Me.savedomainCheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.domainpasswordLabel65 = New System.Windows.Forms.Label
        Me.domainuserLabel64 = New System.Windows.Forms.Label
        Me.Domainlabel = New System.Windows.Forms.Label
        Me.domainpasswordTextBox4 = New System.Windows.Forms.TextBox
        Me.domainuserTextBox3 = New System.Windows.Forms.TextBox
        Me.domainTextBox1 = New System.Windows.Forms.TextBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.joinsaveButton1 = New System.Windows.Forms.Button
        Me.loadjoinfileButton2 = New System.Windows.Forms.Button
        Me.joincompomterListBox1 = New System.Windows.Forms.ListBox
        Me.JoinButton3 = New System.Windows.Forms.Button
        Me.Label58 = New System.Windows.Forms.Label
        Me.JoinTextBox1 = New System.Windows.Forms.TextBox
        Me.JoinGenerateButton4 = New System.Windows.Forms.Button
        Me.JoinEntercmpnamesTextBox2 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.GenerateCompsComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.addtojoinButton5 = New System.Windows.Forms.Button
        Me.JoinListView1 = New System.Windows.Forms.ListView
        Me.Label61 = New System.Windows.Forms.Label
        Me.runninJOinsListBox2 = New System.Windows.Forms.ListBox
        Me.clerjoinlogButton6 = New System.Windows.Forms.Button
        Me.ClearjoinButton7 = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Button1SavetoFile = New System.Windows.Forms.Button
        Me.Button1LoadFromFile = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.rebootCheckBox1 = New System.Windows.Forms.CheckBox
        Me.RetriveUserstab = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.retriveusersListBox1 = New System.Windows.Forms.ListBox
        Me.retriveusersButton1 = New System.Windows.Forms.Button
        Me.AddComputerUsersButton1 = New System.Windows.Forms.Button
        Me.addcomputersTextBox1 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.GenerateUsercomputersButton3 = New System.Windows.Forms.Button
        Me.GenerateComputersUSERSTextBox1 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.GenerateUsersComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.retriveusersCLEARLOGButton4 = New System.Windows.Forms.Button
        Me.retriveusersProgressBox2 = New System.Windows.Forms.ListBox
        Me.retriveusersClearComp = New System.Windows.Forms.Button
        Me.retriveusersListView1 = New System.Windows.Forms.ListView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.savepassword = New System.Windows.Forms.CheckBox
        Me.saveusername = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.UseImpersonateCheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.UseUsernameCheckBox1 = New System.Windows.Forms.CheckBox
        Me.passwordTextBox2 = New System.Windows.Forms.TextBox
        Me.usernameTextBox1 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.UseAuthButton1 = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Label57 = New System.Windows.Forms.Label
        Me.infoLabel55 = New System.Windows.Forms.Label
        Me.checkforupdatesButton1 = New System.Windows.Forms.Button
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.reggad = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.infoLabel5 = New System.Windows.Forms.Label
        Me.donatePictureBox1 = New System.Windows.Forms.PictureBox
        Me.InstalledAppsBackgroundWorker41 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker41 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker42 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker43 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker44 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker45 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker46 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker47 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker48 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker49 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker50 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker51 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker52 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker53 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker54 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker55 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker56 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker57 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker58 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker59 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker60 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker61 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker62 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker63 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker64 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker65 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker66 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker67 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker68 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker69 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker70 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker71 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker72 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker73 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker74 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker75 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker76 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker77 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker78 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker79 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker80 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker81 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker82 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker83 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker84 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker85 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker86 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker87 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker88 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker89 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker90 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker91 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker92 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker93 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker94 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker95 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker96 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker97 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker98 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker99 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker100 = New System.ComponentModel.BackgroundWorker
        Me.OpenFilecomputers = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BackgroundWorker101 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker102 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker103 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker104 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker105 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker106 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker107 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker108 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker109 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker110 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker111 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker112 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker113 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker114 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker115 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker116 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker117 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker118 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker119 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker120 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker121 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker122 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker123 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker124 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker125 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker126 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker127 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker128 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker129 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker130 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker131 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker132 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker133 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker134 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker135 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker136 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker137 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker138 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker139 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker140 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker141 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker142 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker143 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker144 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker145 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker146 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker147 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker148 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker149 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker150 = New System.ComponentModel.BackgroundWorker
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.donatePictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InstallButton2
        '
        Me.InstallButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.InstallButton2.Location = New System.Drawing.Point(751, 266)
        Me.InstallButton2.Name = "InstallButton2"
        Me.InstallButton2.Size = New System.Drawing.Size(173, 50)
        Me.InstallButton2.TabIndex = 2
        Me.InstallButton2.Tag = "Install"
        Me.InstallButton2.Text = "Install to computers above"
        Me.InstallButton2.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'computerListBox2
        '
        Me.computerListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.computerListBox2.FormattingEnabled = True
        Me.computerListBox2.Location = New System.Drawing.Point(751, 49)
        Me.computerListBox2.Name = "computerListBox2"
        Me.computerListBox2.Size = New System.Drawing.Size(173, 212)
        Me.computerListBox2.TabIndex = 8
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerReportsProgress = True
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'BackgroundWorker4
        '
        Me.BackgroundWorker4.WorkerReportsProgress = True
        Me.BackgroundWorker4.WorkerSupportsCancellation = True
        '
        'BackgroundWorker5
        '
        Me.BackgroundWorker5.WorkerReportsProgress = True
        Me.BackgroundWorker5.WorkerSupportsCancellation = True
        '
        'BackgroundWorker6
        '
        Me.BackgroundWorker6.WorkerReportsProgress = True
        Me.BackgroundWorker6.WorkerSupportsCancellation = True
        '
        'BackgroundWorker7
        '
        Me.BackgroundWorker7.WorkerReportsProgress = True
        Me.BackgroundWorker7.WorkerSupportsCancellation = True
        '
        'BackgroundWorker8
        '
        Me.BackgroundWorker8.WorkerReportsProgress = True
        Me.BackgroundWorker8.WorkerSupportsCancellation = True
        '
        'BackgroundWorker9
        '
        Me.BackgroundWorker9.WorkerReportsProgress = True
        Me.BackgroundWorker9.WorkerSupportsCancellation = True
        '
        'BackgroundWorker10
        '
        Me.BackgroundWorker10.WorkerReportsProgress = True
        Me.BackgroundWorker10.WorkerSupportsCancellation = True
        '
        'BackgroundWorker11
        '
        Me.BackgroundWorker11.WorkerReportsProgress = True
        Me.BackgroundWorker11.WorkerSupportsCancellation = True
        '
        'BackgroundWorker12
        '
        Me.BackgroundWorker12.WorkerReportsProgress = True
        Me.BackgroundWorker12.WorkerSupportsCancellation = True
        '
        'BackgroundWorker13
        '
        Me.BackgroundWorker13.WorkerReportsProgress = True
        Me.BackgroundWorker13.WorkerSupportsCancellation = True
        '
        'BackgroundWorker14
        '
        Me.BackgroundWorker14.WorkerReportsProgress = True
        Me.BackgroundWorker14.WorkerSupportsCancellation = True
        '
        'BackgroundWorker15
        '
        Me.BackgroundWorker15.WorkerReportsProgress = True
        Me.BackgroundWorker15.WorkerSupportsCancellation = True
        '
        'BackgroundWorker16
        '
        Me.BackgroundWorker16.WorkerReportsProgress = True
        Me.BackgroundWorker16.WorkerSupportsCancellation = True
        '
        'BackgroundWorker17
        '
        Me.BackgroundWorker17.WorkerReportsProgress = True
        Me.BackgroundWorker17.WorkerSupportsCancellation = True
        '
        'BackgroundWorker18
        '
        Me.BackgroundWorker18.WorkerReportsProgress = True
        Me.BackgroundWorker18.WorkerSupportsCancellation = True
        '
        'BackgroundWorker19
        '
        Me.BackgroundWorker19.WorkerReportsProgress = True
        Me.BackgroundWorker19.WorkerSupportsCancellation = True
        '
        'BackgroundWorker20
        '
        Me.BackgroundWorker20.WorkerReportsProgress = True
        Me.BackgroundWorker20.WorkerSupportsCancellation = True
        '
        'BackgroundWorker21
        '
        Me.BackgroundWorker21.WorkerReportsProgress = True
        Me.BackgroundWorker21.WorkerSupportsCancellation = True
        '
        'BackgroundWorker22
        '
        Me.BackgroundWorker22.WorkerReportsProgress = True
        Me.BackgroundWorker22.WorkerSupportsCancellation = True
        '
        'BackgroundWorker23
        '
        Me.BackgroundWorker23.WorkerReportsProgress = True
        Me.BackgroundWorker23.WorkerSupportsCancellation = True
        '
        'BackgroundWorker24
        '
        Me.BackgroundWorker24.WorkerReportsProgress = True
        Me.BackgroundWorker24.WorkerSupportsCancellation = True
        '
        'BackgroundWorker25
        '
        Me.BackgroundWorker25.WorkerReportsProgress = True
        Me.BackgroundWorker25.WorkerSupportsCancellation = True
        '
        'BackgroundWorker26
        '
        Me.BackgroundWorker26.WorkerReportsProgress = True
        Me.BackgroundWorker26.WorkerSupportsCancellation = True
        '
        'BackgroundWorker27
        '
        Me.BackgroundWorker27.WorkerReportsProgress = True
        Me.BackgroundWorker27.WorkerSupportsCancellation = True
        '
        'BackgroundWorker28
        '
        Me.BackgroundWorker28.WorkerReportsProgress = True
        Me.BackgroundWorker28.WorkerSupportsCancellation = True
        '
        'BackgroundWorker29
        '
        Me.BackgroundWorker29.WorkerReportsProgress = True
        Me.BackgroundWorker29.WorkerSupportsCancellation = True
        '
        'BackgroundWorker30
        '
        Me.BackgroundWorker30.WorkerReportsProgress = True
        Me.BackgroundWorker30.WorkerSupportsCancellation = True
        '
        'BackgroundWorker31
        '
        Me.BackgroundWorker31.WorkerReportsProgress = True
        Me.BackgroundWorker31.WorkerSupportsCancellation = True
        '
        'AddComputerButton1
        '
        Me.AddComputerButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.AddComputerButton1.Location = New System.Drawing.Point(586, 235)
        Me.AddComputerButton1.Name = "AddComputerButton1"
        Me.AddComputerButton1.Size = New System.Drawing.Size(123, 81)
        Me.AddComputerButton1.TabIndex = 9
        Me.AddComputerButton1.Tag = "Install"
        Me.AddComputerButton1.Text = "Add these computers to Step Three"
        Me.AddComputerButton1.UseVisualStyleBackColor = True
        '
        'addcomputerTextBox1
        '
        Me.addcomputerTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.addcomputerTextBox1.Location = New System.Drawing.Point(396, 71)
        Me.addcomputerTextBox1.Multiline = True
        Me.addcomputerTextBox1.Name = "addcomputerTextBox1"
        Me.addcomputerTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.addcomputerTextBox1.Size = New System.Drawing.Size(184, 224)
        Me.addcomputerTextBox1.TabIndex = 10
        '
        'MSIFilesListView1
        '
        Me.MSIFilesListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MSIFilesListView1.Location = New System.Drawing.Point(11, 75)
        Me.MSIFilesListView1.Name = "MSIFilesListView1"
        Me.MSIFilesListView1.Size = New System.Drawing.Size(335, 57)
        Me.MSIFilesListView1.TabIndex = 11
        Me.MSIFilesListView1.UseCompatibleStateImageBehavior = False
        '
        'chooseMSIButton1
        '
        Me.chooseMSIButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.chooseMSIButton1.Location = New System.Drawing.Point(11, 42)
        Me.chooseMSIButton1.Name = "chooseMSIButton1"
        Me.chooseMSIButton1.Size = New System.Drawing.Size(171, 27)
        Me.chooseMSIButton1.TabIndex = 12
        Me.chooseMSIButton1.Tag = "PreConfigManuell"
        Me.chooseMSIButton1.Text = "Choose MSI file to install"
        Me.chooseMSIButton1.UseVisualStyleBackColor = True
        '
        'BackgroundWorker32
        '
        Me.BackgroundWorker32.WorkerReportsProgress = True
        Me.BackgroundWorker32.WorkerSupportsCancellation = True
        '
        'BackgroundWorker33
        '
        Me.BackgroundWorker33.WorkerReportsProgress = True
        Me.BackgroundWorker33.WorkerSupportsCancellation = True
        '
        'BackgroundWorker34
        '
        Me.BackgroundWorker34.WorkerReportsProgress = True
        Me.BackgroundWorker34.WorkerSupportsCancellation = True
        '
        'BackgroundWorker35
        '
        Me.BackgroundWorker35.WorkerReportsProgress = True
        Me.BackgroundWorker35.WorkerSupportsCancellation = True
        '
        'BackgroundWorker36
        '
        Me.BackgroundWorker36.WorkerReportsProgress = True
        Me.BackgroundWorker36.WorkerSupportsCancellation = True
        '
        'BackgroundWorker37
        '
        Me.BackgroundWorker37.WorkerReportsProgress = True
        Me.BackgroundWorker37.WorkerSupportsCancellation = True
        '
        'BackgroundWorker38
        '
        Me.BackgroundWorker38.WorkerReportsProgress = True
        Me.BackgroundWorker38.WorkerSupportsCancellation = True
        '
        'BackgroundWorker39
        '
        Me.BackgroundWorker39.WorkerReportsProgress = True
        Me.BackgroundWorker39.WorkerSupportsCancellation = True
        '
        'BackgroundWorker40
        '
        Me.BackgroundWorker40.WorkerReportsProgress = True
        Me.BackgroundWorker40.WorkerSupportsCancellation = True
        '
        'MSIOpenFileDialog2
        '
        Me.MSIOpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'RensaButton1
        '
        Me.RensaButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.RensaButton1.Location = New System.Drawing.Point(939, 266)
        Me.RensaButton1.Name = "RensaButton1"
        Me.RensaButton1.Size = New System.Drawing.Size(113, 51)
        Me.RensaButton1.TabIndex = 14
        Me.RensaButton1.Tag = "Install"
        Me.RensaButton1.Text = "Clear computerlist"
        Me.RensaButton1.UseVisualStyleBackColor = True
        '
        'ClearINstalllogButton1
        '
        Me.ClearINstalllogButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ClearINstalllogButton1.Location = New System.Drawing.Point(905, 369)
        Me.ClearINstalllogButton1.Name = "ClearINstalllogButton1"
        Me.ClearINstalllogButton1.Size = New System.Drawing.Size(144, 62)
        Me.ClearINstalllogButton1.TabIndex = 15
        Me.ClearINstalllogButton1.Tag = "Install"
        Me.ClearINstalllogButton1.Text = "Clear Install window."
        Me.ClearINstalllogButton1.UseVisualStyleBackColor = True
        '
        'ParametersListBox1
        '
        Me.ParametersListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ParametersListBox1.FormattingEnabled = True
        Me.ParametersListBox1.Location = New System.Drawing.Point(11, 235)
        Me.ParametersListBox1.Name = "ParametersListBox1"
        Me.ParametersListBox1.Size = New System.Drawing.Size(335, 43)
        Me.ParametersListBox1.TabIndex = 16
        '
        'ParametersLabel1
        '
        Me.ParametersLabel1.AutoSize = True
        Me.ParametersLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ParametersLabel1.Location = New System.Drawing.Point(11, 179)
        Me.ParametersLabel1.Name = "ParametersLabel1"
        Me.ParametersLabel1.Size = New System.Drawing.Size(340, 17)
        Me.ParametersLabel1.TabIndex = 17
        Me.ParametersLabel1.Text = "Add Parameters. Eg.  DESKTOP_SHORTCUT=False"
        '
        'AddparametersButton1
        '
        Me.AddparametersButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.AddparametersButton1.Location = New System.Drawing.Point(224, 203)
        Me.AddparametersButton1.Name = "AddparametersButton1"
        Me.AddparametersButton1.Size = New System.Drawing.Size(122, 30)
        Me.AddparametersButton1.TabIndex = 18
        Me.AddparametersButton1.Text = "Add"
        Me.AddparametersButton1.UseVisualStyleBackColor = True
        '
        'parametersTextBox1
        '
        Me.parametersTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.parametersTextBox1.Location = New System.Drawing.Point(14, 203)
        Me.parametersTextBox1.Name = "parametersTextBox1"
        Me.parametersTextBox1.Size = New System.Drawing.Size(192, 20)
        Me.parametersTextBox1.TabIndex = 19
        '
        'ClearSelectedparametersButton1
        '
        Me.ClearSelectedparametersButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ClearSelectedparametersButton1.Location = New System.Drawing.Point(235, 290)
        Me.ClearSelectedparametersButton1.Name = "ClearSelectedparametersButton1"
        Me.ClearSelectedparametersButton1.Size = New System.Drawing.Size(111, 27)
        Me.ClearSelectedparametersButton1.TabIndex = 20
        Me.ClearSelectedparametersButton1.Text = "Clear parameters"
        Me.ClearSelectedparametersButton1.UseVisualStyleBackColor = True
        '
        'runningbackgrounds
        '
        Me.runningbackgrounds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.runningbackgrounds.FormattingEnabled = True
        Me.runningbackgrounds.Location = New System.Drawing.Point(905, 460)
        Me.runningbackgrounds.Name = "runningbackgrounds"
        Me.runningbackgrounds.Size = New System.Drawing.Size(144, 212)
        Me.runningbackgrounds.TabIndex = 21
        Me.runningbackgrounds.Tag = "Install"
        '
        'BackgroundTimer1
        '
        Me.BackgroundTimer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label1.Location = New System.Drawing.Point(901, 434)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Running process"
        '
        'ProgressListView1
        '
        Me.ProgressListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ProgressListView1.FullRowSelect = True
        Me.ProgressListView1.Location = New System.Drawing.Point(11, 399)
        Me.ProgressListView1.Name = "ProgressListView1"
        Me.ProgressListView1.Size = New System.Drawing.Size(875, 291)
        Me.ProgressListView1.TabIndex = 13
        Me.ProgressListView1.UseCompatibleStateImageBehavior = False
        Me.ProgressListView1.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(395, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 26)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Manually add computers below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and click ""Add computers"""
        '
        'GenerateButton1
        '
        Me.GenerateButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.GenerateButton1.Location = New System.Drawing.Point(586, 192)
        Me.GenerateButton1.Name = "GenerateButton1"
        Me.GenerateButton1.Size = New System.Drawing.Size(111, 30)
        Me.GenerateButton1.TabIndex = 24
        Me.GenerateButton1.Tag = "Install"
        Me.GenerateButton1.Text = "Generate"
        Me.GenerateButton1.UseVisualStyleBackColor = True
        '
        'GenerateComputersTextBox1
        '
        Me.GenerateComputersTextBox1.Location = New System.Drawing.Point(586, 126)
        Me.GenerateComputersTextBox1.Name = "GenerateComputersTextBox1"
        Me.GenerateComputersTextBox1.Size = New System.Drawing.Size(111, 20)
        Me.GenerateComputersTextBox1.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(584, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Or generate computers"
        '
        'GenerateComboBox1
        '
        Me.GenerateComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenerateComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.GenerateComboBox1.FormattingEnabled = True
        Me.GenerateComboBox1.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149"})
        Me.GenerateComboBox1.Location = New System.Drawing.Point(586, 160)
        Me.GenerateComboBox1.Name = "GenerateComboBox1"
        Me.GenerateComboBox1.Size = New System.Drawing.Size(111, 25)
        Me.GenerateComboBox1.TabIndex = 28
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(583, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Computername. Eg. lab"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(188, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 13)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Eg. \\myserver\folder\myapp.msi"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 30)
        Me.TabControl1.Location = New System.Drawing.Point(6, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1066, 961)
        Me.TabControl1.TabIndex = 55
        Me.TabControl1.Tag = "Install"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.savecompButton1)
        Me.TabPage1.Controls.Add(Me.loadcompButton1)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.InstallingWithLabel)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.InstallingWithAppLabel)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.computerListBox2)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.TabPage1.Controls.Add(Me.InstallButton2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.InstallReadyForparametersLabel40)
        Me.TabPage1.Controls.Add(Me.addcomputerTextBox1)
        Me.TabPage1.Controls.Add(Me.GenerateButton1)
        Me.TabPage1.Controls.Add(Me.ClearSelectedparametersButton1)
        Me.TabPage1.Controls.Add(Me.GenerateComputersTextBox1)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.parametersTextBox1)
        Me.TabPage1.Controls.Add(Me.GenerateComboBox1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.AddparametersButton1)
        Me.TabPage1.Controls.Add(Me.AddComputerButton1)
        Me.TabPage1.Controls.Add(Me.ParametersLabel1)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.ParametersListBox1)
        Me.TabPage1.Controls.Add(Me.MSIFilesListView1)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.chooseMSIButton1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.ProgressListView1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.runningbackgrounds)
        Me.TabPage1.Controls.Add(Me.ClearINstalllogButton1)
        Me.TabPage1.Controls.Add(Me.RensaButton1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Install"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'savecompButton1
        '
        Me.savecompButton1.Location = New System.Drawing.Point(487, 298)
        Me.savecompButton1.Name = "savecompButton1"
        Me.savecompButton1.Size = New System.Drawing.Size(93, 19)
        Me.savecompButton1.TabIndex = 72
        Me.savecompButton1.Tag = "save"
        Me.savecompButton1.Text = "Save to file"
        Me.savecompButton1.UseVisualStyleBackColor = True
        '
        'loadcompButton1
        '
        Me.loadcompButton1.Location = New System.Drawing.Point(390, 297)
        Me.loadcompButton1.Name = "loadcompButton1"
        Me.loadcompButton1.Size = New System.Drawing.Size(91, 21)
        Me.loadcompButton1.TabIndex = 71
        Me.loadcompButton1.Tag = "load"
        Me.loadcompButton1.Text = "Load from file"
        Me.loadcompButton1.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label26.Location = New System.Drawing.Point(11, 333)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(169, 20)
        Me.Label26.TabIndex = 60
        Me.Label26.Text = "Current install config:"
        '
        'InstallingWithLabel
        '
        Me.InstallingWithLabel.AutoSize = True
        Me.InstallingWithLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.InstallingWithLabel.Location = New System.Drawing.Point(12, 369)
        Me.InstallingWithLabel.Name = "InstallingWithLabel"
        Me.InstallingWithLabel.Size = New System.Drawing.Size(37, 13)
        Me.InstallingWithLabel.TabIndex = 57
        Me.InstallingWithLabel.Text = "sdsfgs"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Location = New System.Drawing.Point(11, 320)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1051, 10)
        Me.Panel2.TabIndex = 70
        '
        'InstallingWithAppLabel
        '
        Me.InstallingWithAppLabel.AutoSize = True
        Me.InstallingWithAppLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.InstallingWithAppLabel.Location = New System.Drawing.Point(12, 353)
        Me.InstallingWithAppLabel.Name = "InstallingWithAppLabel"
        Me.InstallingWithAppLabel.Size = New System.Drawing.Size(32, 13)
        Me.InstallingWithAppLabel.TabIndex = 58
        Me.InstallingWithAppLabel.Text = "dssdf"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Location = New System.Drawing.Point(728, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 320)
        Me.Panel1.TabIndex = 69
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Gray
        Me.Panel10.Location = New System.Drawing.Point(374, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(10, 320)
        Me.Panel10.TabIndex = 68
        '
        'InstallReadyForparametersLabel40
        '
        Me.InstallReadyForparametersLabel40.AutoSize = True
        Me.InstallReadyForparametersLabel40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.InstallReadyForparametersLabel40.Location = New System.Drawing.Point(12, 139)
        Me.InstallReadyForparametersLabel40.Name = "InstallReadyForparametersLabel40"
        Me.InstallReadyForparametersLabel40.Size = New System.Drawing.Size(45, 13)
        Me.InstallReadyForparametersLabel40.TabIndex = 55
        Me.InstallReadyForparametersLabel40.Text = "Label40"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label31.Location = New System.Drawing.Point(746, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 29)
        Me.Label31.TabIndex = 66
        Me.Label31.Text = "Step Three"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label30.Location = New System.Drawing.Point(392, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 29)
        Me.Label30.TabIndex = 64
        Me.Label30.Text = "Step Two"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label29.Location = New System.Drawing.Point(10, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 29)
        Me.Label29.TabIndex = 62
        Me.Label29.Text = "Step One"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel8)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.CancelApplicationsButton1)
        Me.TabPage2.Controls.Add(Me.ClearApplications)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.UninstallButton1)
        Me.TabPage2.Controls.Add(Me.InstalledAppsListView1)
        Me.TabPage2.Controls.Add(Me.RetreiveTextBox1)
        Me.TabPage2.Controls.Add(Me.RetreiveButton1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Installed Applications"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gray
        Me.Panel8.Location = New System.Drawing.Point(24, 89)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1023, 14)
        Me.Panel8.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label12.Location = New System.Drawing.Point(21, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(609, 24)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Type computername or ipadress below to receive installed applications."
        '
        'CancelApplicationsButton1
        '
        Me.CancelApplicationsButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.CancelApplicationsButton1.Location = New System.Drawing.Point(512, 48)
        Me.CancelApplicationsButton1.Name = "CancelApplicationsButton1"
        Me.CancelApplicationsButton1.Size = New System.Drawing.Size(116, 30)
        Me.CancelApplicationsButton1.TabIndex = 6
        Me.CancelApplicationsButton1.Text = "Cancel"
        Me.CancelApplicationsButton1.UseVisualStyleBackColor = True
        '
        'ClearApplications
        '
        Me.ClearApplications.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ClearApplications.Location = New System.Drawing.Point(715, 48)
        Me.ClearApplications.Name = "ClearApplications"
        Me.ClearApplications.Size = New System.Drawing.Size(120, 30)
        Me.ClearApplications.TabIndex = 5
        Me.ClearApplications.Tag = "ClearApplications"
        Me.ClearApplications.Text = "Clear Applications list"
        Me.ClearApplications.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label6.Location = New System.Drawing.Point(715, 666)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 24)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Uninstall selected application"
        '
        'UninstallButton1
        '
        Me.UninstallButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UninstallButton1.Location = New System.Drawing.Point(972, 664)
        Me.UninstallButton1.Name = "UninstallButton1"
        Me.UninstallButton1.Size = New System.Drawing.Size(75, 26)
        Me.UninstallButton1.TabIndex = 3
        Me.UninstallButton1.Text = "Uninstall"
        Me.UninstallButton1.UseVisualStyleBackColor = True
        '
        'InstalledAppsListView1
        '
        Me.InstalledAppsListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.InstalledAppsListView1.FullRowSelect = True
        Me.InstalledAppsListView1.Location = New System.Drawing.Point(21, 109)
        Me.InstalledAppsListView1.MultiSelect = False
        Me.InstalledAppsListView1.Name = "InstalledAppsListView1"
        Me.InstalledAppsListView1.Size = New System.Drawing.Size(1026, 549)
        Me.InstalledAppsListView1.TabIndex = 2
        Me.InstalledAppsListView1.UseCompatibleStateImageBehavior = False
        Me.InstalledAppsListView1.View = System.Windows.Forms.View.Details
        '
        'RetreiveTextBox1
        '
        Me.RetreiveTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.RetreiveTextBox1.Location = New System.Drawing.Point(21, 48)
        Me.RetreiveTextBox1.Name = "RetreiveTextBox1"
        Me.RetreiveTextBox1.Size = New System.Drawing.Size(337, 23)
        Me.RetreiveTextBox1.TabIndex = 1
        '
        'RetreiveButton1
        '
        Me.RetreiveButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.RetreiveButton1.Location = New System.Drawing.Point(383, 48)
        Me.RetreiveButton1.Name = "RetreiveButton1"
        Me.RetreiveButton1.Size = New System.Drawing.Size(122, 30)
        Me.RetreiveButton1.TabIndex = 0
        Me.RetreiveButton1.Text = "Retreive Applications"
        Me.RetreiveButton1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button1SaveCompsUNIN)
        Me.TabPage3.Controls.Add(Me.Button1LoadCompsUNIN)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.UninstallcomputerListBox2ListBox1)
        Me.TabPage3.Controls.Add(Me.UninstallButton3)
        Me.TabPage3.Controls.Add(Me.addUninstallComputersButton2)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.addUninstallcomputerTextBox1)
        Me.TabPage3.Controls.Add(Me.SelectedAppLabel8)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.addUninstallGenerateButton1)
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.addUninstallTextBox1)
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Panel11)
        Me.TabPage3.Controls.Add(Me.addUninstallComboBox1)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.ClearUninstalllogButton1Button1)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.UninstallrunningbackgroundsListBox1)
        Me.TabPage3.Controls.Add(Me.UninstallRensaButton1)
        Me.TabPage3.Controls.Add(Me.UninstallListView1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Uninstall Application"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button1SaveCompsUNIN
        '
        Me.Button1SaveCompsUNIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1SaveCompsUNIN.Location = New System.Drawing.Point(441, 295)
        Me.Button1SaveCompsUNIN.Name = "Button1SaveCompsUNIN"
        Me.Button1SaveCompsUNIN.Size = New System.Drawing.Size(97, 23)
        Me.Button1SaveCompsUNIN.TabIndex = 79
        Me.Button1SaveCompsUNIN.Tag = "SaveCompsUNIN"
        Me.Button1SaveCompsUNIN.Text = "Save to file"
        Me.Button1SaveCompsUNIN.UseVisualStyleBackColor = True
        '
        'Button1LoadCompsUNIN
        '
        Me.Button1LoadCompsUNIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1LoadCompsUNIN.Location = New System.Drawing.Point(340, 295)
        Me.Button1LoadCompsUNIN.Name = "Button1LoadCompsUNIN"
        Me.Button1LoadCompsUNIN.Size = New System.Drawing.Size(95, 23)
        Me.Button1LoadCompsUNIN.TabIndex = 78
        Me.Button1LoadCompsUNIN.Tag = "LoadCompsUNIN"
        Me.Button1LoadCompsUNIN.Text = "Load from file"
        Me.Button1LoadCompsUNIN.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label48.Location = New System.Drawing.Point(754, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(137, 29)
        Me.Label48.TabIndex = 77
        Me.Label48.Text = "Step Three"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label49.Location = New System.Drawing.Point(347, -4)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(119, 29)
        Me.Label49.TabIndex = 76
        Me.Label49.Text = "Step Two"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label50.Location = New System.Drawing.Point(17, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 29)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "Step One"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label40.Location = New System.Drawing.Point(16, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(205, 40)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "Select an application on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Installed applications"" tab"
        '
        'UninstallcomputerListBox2ListBox1
        '
        Me.UninstallcomputerListBox2ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UninstallcomputerListBox2ListBox1.FormattingEnabled = True
        Me.UninstallcomputerListBox2ListBox1.ItemHeight = 17
        Me.UninstallcomputerListBox2ListBox1.Location = New System.Drawing.Point(746, 47)
        Me.UninstallcomputerListBox2ListBox1.Name = "UninstallcomputerListBox2ListBox1"
        Me.UninstallcomputerListBox2ListBox1.Size = New System.Drawing.Size(173, 191)
        Me.UninstallcomputerListBox2ListBox1.TabIndex = 30
        '
        'UninstallButton3
        '
        Me.UninstallButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UninstallButton3.Location = New System.Drawing.Point(746, 251)
        Me.UninstallButton3.Name = "UninstallButton3"
        Me.UninstallButton3.Size = New System.Drawing.Size(173, 63)
        Me.UninstallButton3.TabIndex = 39
        Me.UninstallButton3.Tag = "Uninstall"
        Me.UninstallButton3.Text = "Uninstall from computers above"
        Me.UninstallButton3.UseVisualStyleBackColor = True
        '
        'addUninstallComputersButton2
        '
        Me.addUninstallComputersButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addUninstallComputersButton2.Location = New System.Drawing.Point(556, 239)
        Me.addUninstallComputersButton2.Name = "addUninstallComputersButton2"
        Me.addUninstallComputersButton2.Size = New System.Drawing.Size(129, 69)
        Me.addUninstallComputersButton2.TabIndex = 31
        Me.addUninstallComputersButton2.Tag = "Uninstall"
        Me.addUninstallComputersButton2.Text = "Add these computers to Step Three"
        Me.addUninstallComputersButton2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label7.Location = New System.Drawing.Point(13, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(245, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Selected application to uninstall"
        '
        'addUninstallcomputerTextBox1
        '
        Me.addUninstallcomputerTextBox1.AutoCompleteCustomSource.AddRange(New String() {"a-pc"})
        Me.addUninstallcomputerTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addUninstallcomputerTextBox1.Location = New System.Drawing.Point(341, 63)
        Me.addUninstallcomputerTextBox1.Multiline = True
        Me.addUninstallcomputerTextBox1.Name = "addUninstallcomputerTextBox1"
        Me.addUninstallcomputerTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.addUninstallcomputerTextBox1.Size = New System.Drawing.Size(198, 230)
        Me.addUninstallcomputerTextBox1.TabIndex = 32
        '
        'SelectedAppLabel8
        '
        Me.SelectedAppLabel8.AutoSize = True
        Me.SelectedAppLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.SelectedAppLabel8.ForeColor = System.Drawing.Color.ForestGreen
        Me.SelectedAppLabel8.Location = New System.Drawing.Point(13, 168)
        Me.SelectedAppLabel8.Name = "SelectedAppLabel8"
        Me.SelectedAppLabel8.Size = New System.Drawing.Size(27, 20)
        Me.SelectedAppLabel8.TabIndex = 1
        Me.SelectedAppLabel8.Text = "sd"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label10.Location = New System.Drawing.Point(337, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(202, 17)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Manually add computers below"
        '
        'addUninstallGenerateButton1
        '
        Me.addUninstallGenerateButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addUninstallGenerateButton1.Location = New System.Drawing.Point(556, 177)
        Me.addUninstallGenerateButton1.Name = "addUninstallGenerateButton1"
        Me.addUninstallGenerateButton1.Size = New System.Drawing.Size(111, 38)
        Me.addUninstallGenerateButton1.TabIndex = 34
        Me.addUninstallGenerateButton1.Tag = "Uninstall"
        Me.addUninstallGenerateButton1.Text = "Generate"
        Me.addUninstallGenerateButton1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gray
        Me.Panel3.Location = New System.Drawing.Point(7, 324)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1051, 10)
        Me.Panel3.TabIndex = 73
        '
        'addUninstallTextBox1
        '
        Me.addUninstallTextBox1.Location = New System.Drawing.Point(556, 104)
        Me.addUninstallTextBox1.Name = "addUninstallTextBox1"
        Me.addUninstallTextBox1.Size = New System.Drawing.Size(111, 23)
        Me.addUninstallTextBox1.TabIndex = 35
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Gray
        Me.Panel7.Location = New System.Drawing.Point(726, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 330)
        Me.Panel7.TabIndex = 72
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label9.Location = New System.Drawing.Point(556, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 17)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Or generate computers"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Gray
        Me.Panel11.Location = New System.Drawing.Point(300, 1)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(10, 330)
        Me.Panel11.TabIndex = 71
        '
        'addUninstallComboBox1
        '
        Me.addUninstallComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.addUninstallComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addUninstallComboBox1.FormattingEnabled = True
        Me.addUninstallComboBox1.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149"})
        Me.addUninstallComboBox1.Location = New System.Drawing.Point(556, 140)
        Me.addUninstallComboBox1.Name = "addUninstallComboBox1"
        Me.addUninstallComboBox1.Size = New System.Drawing.Size(111, 25)
        Me.addUninstallComboBox1.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label8.Location = New System.Drawing.Point(556, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(156, 17)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Computername. Eg. lab"
        '
        'ClearUninstalllogButton1Button1
        '
        Me.ClearUninstalllogButton1Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ClearUninstalllogButton1Button1.Location = New System.Drawing.Point(903, 345)
        Me.ClearUninstalllogButton1Button1.Name = "ClearUninstalllogButton1Button1"
        Me.ClearUninstalllogButton1Button1.Size = New System.Drawing.Size(144, 58)
        Me.ClearUninstalllogButton1Button1.TabIndex = 44
        Me.ClearUninstalllogButton1Button1.Tag = "Uninstall"
        Me.ClearUninstalllogButton1Button1.Text = "Clear Uninstall window."
        Me.ClearUninstalllogButton1Button1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label11.Location = New System.Drawing.Point(900, 406)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 18)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Running process"
        '
        'UninstallrunningbackgroundsListBox1
        '
        Me.UninstallrunningbackgroundsListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.UninstallrunningbackgroundsListBox1.FormattingEnabled = True
        Me.UninstallrunningbackgroundsListBox1.Location = New System.Drawing.Point(903, 436)
        Me.UninstallrunningbackgroundsListBox1.Name = "UninstallrunningbackgroundsListBox1"
        Me.UninstallrunningbackgroundsListBox1.Size = New System.Drawing.Size(144, 251)
        Me.UninstallrunningbackgroundsListBox1.TabIndex = 42
        Me.UninstallrunningbackgroundsListBox1.Tag = "Uninstall"
        '
        'UninstallRensaButton1
        '
        Me.UninstallRensaButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UninstallRensaButton1.Location = New System.Drawing.Point(936, 251)
        Me.UninstallRensaButton1.Name = "UninstallRensaButton1"
        Me.UninstallRensaButton1.Size = New System.Drawing.Size(113, 63)
        Me.UninstallRensaButton1.TabIndex = 41
        Me.UninstallRensaButton1.Tag = "Uninstall"
        Me.UninstallRensaButton1.Text = "Clear computerlist"
        Me.UninstallRensaButton1.UseVisualStyleBackColor = True
        '
        'UninstallListView1
        '
        Me.UninstallListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.UninstallListView1.FullRowSelect = True
        Me.UninstallListView1.Location = New System.Drawing.Point(17, 345)
        Me.UninstallListView1.Name = "UninstallListView1"
        Me.UninstallListView1.Size = New System.Drawing.Size(862, 345)
        Me.UninstallListView1.TabIndex = 40
        Me.UninstallListView1.UseCompatibleStateImageBehavior = False
        Me.UninstallListView1.View = System.Windows.Forms.View.Details
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.Panel9)
        Me.TabPage4.Controls.Add(Me.NewpreconfigstatusLabel40)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.UsepreconfigCheckBox1)
        Me.TabPage4.Controls.Add(Me.DeleteConfigButton2)
        Me.TabPage4.Controls.Add(Me.SaveConfigsButton1)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.PreconfigSavesTextBox5)
        Me.TabPage4.Controls.Add(Me.PreconfigSavesTextBox4)
        Me.TabPage4.Controls.Add(Me.PreconfigSavesTextBox3)
        Me.TabPage4.Controls.Add(Me.PreconfigSavesTextBox2)
        Me.TabPage4.Controls.Add(Me.PreconfigSavesTextBox1)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.PreconfigComboBox1)
        Me.TabPage4.Controls.Add(Me.PreconfigListView1)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.PreconfigTextBox5)
        Me.TabPage4.Controls.Add(Me.PreconfigTextBox4)
        Me.TabPage4.Controls.Add(Me.PreconfigTextBox3)
        Me.TabPage4.Controls.Add(Me.PreconfigTextBox2)
        Me.TabPage4.Controls.Add(Me.PreconfigTextBox1)
        Me.TabPage4.Controls.Add(Me.PreConfigMSIButton2)
        Me.TabPage4.Controls.Add(Me.AddmypreconfigButton1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "My Preconfig Applications"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe Print", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(575, 36)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(422, 85)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "www.installer-tools.example"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Gray
        Me.Panel9.Location = New System.Drawing.Point(474, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(63, 696)
        Me.Panel9.TabIndex = 61
        '
        'NewpreconfigstatusLabel40
        '
        Me.NewpreconfigstatusLabel40.AutoSize = True
        Me.NewpreconfigstatusLabel40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.NewpreconfigstatusLabel40.Location = New System.Drawing.Point(30, 554)
        Me.NewpreconfigstatusLabel40.Name = "NewpreconfigstatusLabel40"
        Me.NewpreconfigstatusLabel40.Size = New System.Drawing.Size(68, 20)
        Me.NewpreconfigstatusLabel40.TabIndex = 60
        Me.NewpreconfigstatusLabel40.Text = "Label40"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label27.Location = New System.Drawing.Point(31, 238)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(340, 17)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Add Parameters. Eg.  DESKTOP_SHORTCUT=False"
        '
        'UsepreconfigCheckBox1
        '
        Me.UsepreconfigCheckBox1.AutoSize = True
        Me.UsepreconfigCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.UsepreconfigCheckBox1.Location = New System.Drawing.Point(679, 637)
        Me.UsepreconfigCheckBox1.Name = "UsepreconfigCheckBox1"
        Me.UsepreconfigCheckBox1.Size = New System.Drawing.Size(259, 28)
        Me.UsepreconfigCheckBox1.TabIndex = 57
        Me.UsepreconfigCheckBox1.Text = "Use selected preconfig app"
        Me.UsepreconfigCheckBox1.UseVisualStyleBackColor = True
        '
        'DeleteConfigButton2
        '
        Me.DeleteConfigButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.DeleteConfigButton2.Location = New System.Drawing.Point(590, 583)
        Me.DeleteConfigButton2.Name = "DeleteConfigButton2"
        Me.DeleteConfigButton2.Size = New System.Drawing.Size(151, 35)
        Me.DeleteConfigButton2.TabIndex = 51
        Me.DeleteConfigButton2.Text = "Delete Selected Preconfig"
        Me.DeleteConfigButton2.UseVisualStyleBackColor = True
        '
        'SaveConfigsButton1
        '
        Me.SaveConfigsButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.SaveConfigsButton1.Location = New System.Drawing.Point(864, 583)
        Me.SaveConfigsButton1.Name = "SaveConfigsButton1"
        Me.SaveConfigsButton1.Size = New System.Drawing.Size(121, 35)
        Me.SaveConfigsButton1.TabIndex = 50
        Me.SaveConfigsButton1.Text = "Save changes"
        Me.SaveConfigsButton1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label21.Location = New System.Drawing.Point(585, 494)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 17)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Parameter 5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label22.Location = New System.Drawing.Point(585, 437)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 17)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "Parameter 4"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label23.Location = New System.Drawing.Point(586, 388)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 17)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Parameter 3"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label24.Location = New System.Drawing.Point(586, 320)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 17)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Parameter 2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label25.Location = New System.Drawing.Point(586, 269)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 17)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "Parameter 1"
        '
        'PreconfigSavesTextBox5
        '
        Me.PreconfigSavesTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigSavesTextBox5.Location = New System.Drawing.Point(585, 516)
        Me.PreconfigSavesTextBox5.Name = "PreconfigSavesTextBox5"
        Me.PreconfigSavesTextBox5.Size = New System.Drawing.Size(400, 26)
        Me.PreconfigSavesTextBox5.TabIndex = 44
        '
        'PreconfigSavesTextBox4
        '
        Me.PreconfigSavesTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigSavesTextBox4.Location = New System.Drawing.Point(586, 459)
        Me.PreconfigSavesTextBox4.Name = "PreconfigSavesTextBox4"
        Me.PreconfigSavesTextBox4.Size = New System.Drawing.Size(400, 26)
        Me.PreconfigSavesTextBox4.TabIndex = 43
        '
        'PreconfigSavesTextBox3
        '
        Me.PreconfigSavesTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigSavesTextBox3.Location = New System.Drawing.Point(586, 410)
        Me.PreconfigSavesTextBox3.Name = "PreconfigSavesTextBox3"
        Me.PreconfigSavesTextBox3.Size = New System.Drawing.Size(400, 26)
        Me.PreconfigSavesTextBox3.TabIndex = 42
        '
        'PreconfigSavesTextBox2
        '
        Me.PreconfigSavesTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigSavesTextBox2.Location = New System.Drawing.Point(586, 342)
        Me.PreconfigSavesTextBox2.Name = "PreconfigSavesTextBox2"
        Me.PreconfigSavesTextBox2.Size = New System.Drawing.Size(400, 26)
        Me.PreconfigSavesTextBox2.TabIndex = 41
        '
        'PreconfigSavesTextBox1
        '
        Me.PreconfigSavesTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigSavesTextBox1.Location = New System.Drawing.Point(586, 288)
        Me.PreconfigSavesTextBox1.Name = "PreconfigSavesTextBox1"
        Me.PreconfigSavesTextBox1.Size = New System.Drawing.Size(400, 26)
        Me.PreconfigSavesTextBox1.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label20.Location = New System.Drawing.Point(584, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(194, 24)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Preconfig applications"
        '
        'PreconfigComboBox1
        '
        Me.PreconfigComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PreconfigComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.PreconfigComboBox1.FormattingEnabled = True
        Me.PreconfigComboBox1.Location = New System.Drawing.Point(585, 230)
        Me.PreconfigComboBox1.Name = "PreconfigComboBox1"
        Me.PreconfigComboBox1.Size = New System.Drawing.Size(401, 25)
        Me.PreconfigComboBox1.TabIndex = 38
        '
        'PreconfigListView1
        '
        Me.PreconfigListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigListView1.Location = New System.Drawing.Point(33, 116)
        Me.PreconfigListView1.Name = "PreconfigListView1"
        Me.PreconfigListView1.Size = New System.Drawing.Size(402, 57)
        Me.PreconfigListView1.TabIndex = 26
        Me.PreconfigListView1.UseCompatibleStateImageBehavior = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label19.Location = New System.Drawing.Point(30, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(229, 20)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "10 applications are supported"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label18.Location = New System.Drawing.Point(29, 494)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 17)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Parameter 5"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label17.Location = New System.Drawing.Point(28, 437)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 17)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Parameter 4"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label16.Location = New System.Drawing.Point(28, 388)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 17)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Parameter 3"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label15.Location = New System.Drawing.Point(28, 320)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 17)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Parameter 2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label14.Location = New System.Drawing.Point(28, 269)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 17)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Parameter 1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label13.Location = New System.Drawing.Point(27, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(389, 24)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Here you can add preconfigs for applications."
        '
        'PreconfigTextBox5
        '
        Me.PreconfigTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigTextBox5.Location = New System.Drawing.Point(28, 516)
        Me.PreconfigTextBox5.Name = "PreconfigTextBox5"
        Me.PreconfigTextBox5.Size = New System.Drawing.Size(407, 26)
        Me.PreconfigTextBox5.TabIndex = 18
        '
        'PreconfigTextBox4
        '
        Me.PreconfigTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigTextBox4.Location = New System.Drawing.Point(28, 459)
        Me.PreconfigTextBox4.Name = "PreconfigTextBox4"
        Me.PreconfigTextBox4.Size = New System.Drawing.Size(407, 26)
        Me.PreconfigTextBox4.TabIndex = 17
        '
        'PreconfigTextBox3
        '
        Me.PreconfigTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigTextBox3.Location = New System.Drawing.Point(28, 410)
        Me.PreconfigTextBox3.Name = "PreconfigTextBox3"
        Me.PreconfigTextBox3.Size = New System.Drawing.Size(407, 26)
        Me.PreconfigTextBox3.TabIndex = 16
        '
        'PreconfigTextBox2
        '
        Me.PreconfigTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigTextBox2.Location = New System.Drawing.Point(28, 342)
        Me.PreconfigTextBox2.Name = "PreconfigTextBox2"
        Me.PreconfigTextBox2.Size = New System.Drawing.Size(407, 26)
        Me.PreconfigTextBox2.TabIndex = 15
        '
        'PreconfigTextBox1
        '
        Me.PreconfigTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.PreconfigTextBox1.Location = New System.Drawing.Point(28, 288)
        Me.PreconfigTextBox1.Name = "PreconfigTextBox1"
        Me.PreconfigTextBox1.Size = New System.Drawing.Size(407, 26)
        Me.PreconfigTextBox1.TabIndex = 14
        '
        'PreConfigMSIButton2
        '
        Me.PreConfigMSIButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.PreConfigMSIButton2.Location = New System.Drawing.Point(291, 75)
        Me.PreConfigMSIButton2.Name = "PreConfigMSIButton2"
        Me.PreConfigMSIButton2.Size = New System.Drawing.Size(144, 35)
        Me.PreConfigMSIButton2.TabIndex = 13
        Me.PreConfigMSIButton2.Tag = "PreConfig"
        Me.PreConfigMSIButton2.Text = "Choose MSI file"
        Me.PreConfigMSIButton2.UseVisualStyleBackColor = True
        '
        'AddmypreconfigButton1
        '
        Me.AddmypreconfigButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.AddmypreconfigButton1.Location = New System.Drawing.Point(223, 583)
        Me.AddmypreconfigButton1.Name = "AddmypreconfigButton1"
        Me.AddmypreconfigButton1.Size = New System.Drawing.Size(212, 35)
        Me.AddmypreconfigButton1.TabIndex = 1
        Me.AddmypreconfigButton1.Text = "Add to My preconfig application"
        Me.AddmypreconfigButton1.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.SaveJoindomainButton3)
        Me.TabPage10.Controls.Add(Me.savedomainpasswordCheckBox1)
        Me.TabPage10.Controls.Add(Me.savedomainuserCheckBox1)
        Me.TabPage10.Controls.Add(Me.savedomainCheckBox1)
        Me.TabPage10.Controls.Add(Me.Label66)
        Me.TabPage10.Controls.Add(Me.Label63)
        Me.TabPage10.Controls.Add(Me.Panel14)
        Me.TabPage10.Controls.Add(Me.domainpasswordLabel65)
        Me.TabPage10.Controls.Add(Me.domainuserLabel64)
        Me.TabPage10.Controls.Add(Me.Domainlabel)
        Me.TabPage10.Controls.Add(Me.domainpasswordTextBox4)
        Me.TabPage10.Controls.Add(Me.domainuserTextBox3)
        Me.TabPage10.Controls.Add(Me.domainTextBox1)
        Me.TabPage10.Controls.Add(Me.Panel13)
        Me.TabPage10.Controls.Add(Me.Panel12)
        Me.TabPage10.Controls.Add(Me.joinsaveButton1)
        Me.TabPage10.Controls.Add(Me.loadjoinfileButton2)
        Me.TabPage10.Controls.Add(Me.joincompomterListBox1)
        Me.TabPage10.Controls.Add(Me.JoinButton3)
        Me.TabPage10.Controls.Add(Me.Label58)
        Me.TabPage10.Controls.Add(Me.JoinTextBox1)
        Me.TabPage10.Controls.Add(Me.JoinGenerateButton4)
        Me.TabPage10.Controls.Add(Me.JoinEntercmpnamesTextBox2)
        Me.TabPage10.Controls.Add(Me.Label59)
        Me.TabPage10.Controls.Add(Me.GenerateCompsComboBox1)
        Me.TabPage10.Controls.Add(Me.Label60)
        Me.TabPage10.Controls.Add(Me.addtojoinButton5)
        Me.TabPage10.Controls.Add(Me.JoinListView1)
        Me.TabPage10.Controls.Add(Me.Label61)
        Me.TabPage10.Controls.Add(Me.runninJOinsListBox2)
        Me.TabPage10.Controls.Add(Me.clerjoinlogButton6)
        Me.TabPage10.Controls.Add(Me.ClearjoinButton7)
        Me.TabPage10.Location = New System.Drawing.Point(4, 34)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Join machines"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'SaveJoindomainButton3
        '
        Me.SaveJoindomainButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SaveJoindomainButton3.Location = New System.Drawing.Point(19, 252)
        Me.SaveJoindomainButton3.Name = "SaveJoindomainButton3"
        Me.SaveJoindomainButton3.Size = New System.Drawing.Size(75, 23)
        Me.SaveJoindomainButton3.TabIndex = 104
        Me.SaveJoindomainButton3.Text = "Save"
        Me.SaveJoindomainButton3.UseVisualStyleBackColor = True
        '
        'savedomainpasswordCheckBox1
        '
        Me.savedomainpasswordCheckBox1.AutoSize = True
        Me.savedomainpasswordCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.savedomainpasswordCheckBox1.Location = New System.Drawing.Point(19, 228)
        Me.savedomainpasswordCheckBox1.Name = "savedomainpasswordCheckBox1"
        Me.savedomainpasswordCheckBox1.Size = New System.Drawing.Size(211, 17)
        Me.savedomainpasswordCheckBox1.TabIndex = 103
        Me.savedomainpasswordCheckBox1.Text = "Save userpassword(Warning, cleartext)"
        Me.savedomainpasswordCheckBox1.UseVisualStyleBackColor = True
        '
        'savedomainuserCheckBox1
        '
        Me.savedomainuserCheckBox1.AutoSize = True
        Me.savedomainuserCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.savedomainuserCheckBox1.Location = New System.Drawing.Point(18, 143)
        Me.savedomainuserCheckBox1.Name = "savedomainuserCheckBox1"
        Me.savedomainuserCheckBox1.Size = New System.Drawing.Size(192, 17)
        Me.savedomainuserCheckBox1.TabIndex = 102
        Me.savedomainuserCheckBox1.Text = "Save username(Warning, cleartext)"
        Me.savedomainuserCheckBox1.UseVisualStyleBackColor = True
        '
        'savedomainCheckBox1
        '
        Me.savedomainCheckBox1.AutoSize = True
        Me.savedomainCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.savedomainCheckBox1.Location = New System.Drawing.Point(20, 60)
        Me.savedomainCheckBox1.Name = "savedomainCheckBox1"
        Me.savedomainCheckBox1.Size = New System.Drawing.Size(180, 17)
        Me.savedomainCheckBox1.TabIndex = 101
        Me.savedomainCheckBox1.Text = "Save domain(Warning, cleartext)"
        Me.savedomainCheckBox1.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Location = New System.Drawing.Point(8, 335)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(245, 16)
        Me.Label66.TabIndex = 100
        Me.Label66.Text = "Please read About tab regarding joining"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Location = New System.Drawing.Point(16, 287)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(231, 48)
        Me.Label63.TabIndex = 99
        Me.Label63.Text = "Enter Local admin account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and password for the remote machi" & _
            "ne" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in ""Connections tab"""
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Gray
        Me.Panel14.Location = New System.Drawing.Point(255, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(12, 323)
        Me.Panel14.TabIndex = 92
        '
        'domainpasswordLabel65
        '
        Me.domainpasswordLabel65.AutoSize = True
        Me.domainpasswordLabel65.Location = New System.Drawing.Point(14, 176)
        Me.domainpasswordLabel65.Name = "domainpasswordLabel65"
        Me.domainpasswordLabel65.Size = New System.Drawing.Size(69, 17)
        Me.domainpasswordLabel65.TabIndex = 98
        Me.domainpasswordLabel65.Text = "Password"
        '
        'domainuserLabel64
        '
        Me.domainuserLabel64.AutoSize = True
        Me.domainuserLabel64.Location = New System.Drawing.Point(15, 95)
        Me.domainuserLabel64.Name = "domainuserLabel64"
        Me.domainuserLabel64.Size = New System.Drawing.Size(126, 17)
        Me.domainuserLabel64.TabIndex = 97
        Me.domainuserLabel64.Text = "Domain adminuser"
        '
        'Domainlabel
        '
        Me.Domainlabel.AutoSize = True
        Me.Domainlabel.Location = New System.Drawing.Point(16, 9)
        Me.Domainlabel.Name = "Domainlabel"
        Me.Domainlabel.Size = New System.Drawing.Size(56, 17)
        Me.Domainlabel.TabIndex = 96
        Me.Domainlabel.Text = "Domain"
        '
        'domainpasswordTextBox4
        '
        Me.domainpasswordTextBox4.Location = New System.Drawing.Point(18, 199)
        Me.domainpasswordTextBox4.Name = "domainpasswordTextBox4"
        Me.domainpasswordTextBox4.Size = New System.Drawing.Size(163, 23)
        Me.domainpasswordTextBox4.TabIndex = 95
        Me.domainpasswordTextBox4.UseSystemPasswordChar = True
        '
        'domainuserTextBox3
        '
        Me.domainuserTextBox3.Location = New System.Drawing.Point(19, 118)
        Me.domainuserTextBox3.Name = "domainuserTextBox3"
        Me.domainuserTextBox3.Size = New System.Drawing.Size(163, 23)
        Me.domainuserTextBox3.TabIndex = 94
        '
        'domainTextBox1
        '
        Me.domainTextBox1.Location = New System.Drawing.Point(20, 30)
        Me.domainTextBox1.Name = "domainTextBox1"
        Me.domainTextBox1.Size = New System.Drawing.Size(163, 23)
        Me.domainTextBox1.TabIndex = 93
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Gray
        Me.Panel13.Location = New System.Drawing.Point(11, 360)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1051, 10)
        Me.Panel13.TabIndex = 92
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Gray
        Me.Panel12.Location = New System.Drawing.Point(678, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(11, 320)
        Me.Panel12.TabIndex = 91
        '
        'joinsaveButton1
        '
        Me.joinsaveButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.joinsaveButton1.Location = New System.Drawing.Point(383, 274)
        Me.joinsaveButton1.Name = "joinsaveButton1"
        Me.joinsaveButton1.Size = New System.Drawing.Size(93, 19)
        Me.joinsaveButton1.TabIndex = 89
        Me.joinsaveButton1.Tag = "savejoin"
        Me.joinsaveButton1.Text = "Save to file"
        Me.joinsaveButton1.UseVisualStyleBackColor = True
        '
        'loadjoinfileButton2
        '
        Me.loadjoinfileButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.loadjoinfileButton2.Location = New System.Drawing.Point(286, 273)
        Me.loadjoinfileButton2.Name = "loadjoinfileButton2"
        Me.loadjoinfileButton2.Size = New System.Drawing.Size(91, 21)
        Me.loadjoinfileButton2.TabIndex = 88
        Me.loadjoinfileButton2.Tag = "loadjoinfile"
        Me.loadjoinfileButton2.Text = "Load from file"
        Me.loadjoinfileButton2.UseVisualStyleBackColor = True
        '
        'joincompomterListBox1
        '
        Me.joincompomterListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.joincompomterListBox1.FormattingEnabled = True
        Me.joincompomterListBox1.Location = New System.Drawing.Point(739, 9)
        Me.joincompomterListBox1.Name = "joincompomterListBox1"
        Me.joincompomterListBox1.Size = New System.Drawing.Size(173, 212)
        Me.joincompomterListBox1.TabIndex = 74
        '
        'JoinButton3
        '
        Me.JoinButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.JoinButton3.Location = New System.Drawing.Point(739, 235)
        Me.JoinButton3.Name = "JoinButton3"
        Me.JoinButton3.Size = New System.Drawing.Size(173, 59)
        Me.JoinButton3.TabIndex = 73
        Me.JoinButton3.Tag = "join"
        Me.JoinButton3.Text = "Join these machines"
        Me.JoinButton3.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label58.Location = New System.Drawing.Point(291, 18)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(153, 26)
        Me.Label58.TabIndex = 82
        Me.Label58.Text = "Manually add computers below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and click ""Add computers"""
        '
        'JoinTextBox1
        '
        Me.JoinTextBox1.AutoCompleteCustomSource.AddRange(New String() {"a-pc"})
        Me.JoinTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.JoinTextBox1.Location = New System.Drawing.Point(292, 47)
        Me.JoinTextBox1.Multiline = True
        Me.JoinTextBox1.Name = "JoinTextBox1"
        Me.JoinTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JoinTextBox1.Size = New System.Drawing.Size(184, 224)
        Me.JoinTextBox1.TabIndex = 76
        '
        'JoinGenerateButton4
        '
        Me.JoinGenerateButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.JoinGenerateButton4.Location = New System.Drawing.Point(482, 168)
        Me.JoinGenerateButton4.Name = "JoinGenerateButton4"
        Me.JoinGenerateButton4.Size = New System.Drawing.Size(111, 30)
        Me.JoinGenerateButton4.TabIndex = 83
        Me.JoinGenerateButton4.Tag = "join"
        Me.JoinGenerateButton4.Text = "Generate"
        Me.JoinGenerateButton4.UseVisualStyleBackColor = True
        '
        'JoinEntercmpnamesTextBox2
        '
        Me.JoinEntercmpnamesTextBox2.Location = New System.Drawing.Point(482, 102)
        Me.JoinEntercmpnamesTextBox2.Name = "JoinEntercmpnamesTextBox2"
        Me.JoinEntercmpnamesTextBox2.Size = New System.Drawing.Size(111, 23)
        Me.JoinEntercmpnamesTextBox2.TabIndex = 84
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label59.Location = New System.Drawing.Point(480, 55)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(115, 13)
        Me.Label59.TabIndex = 85
        Me.Label59.Text = "Or generate computers"
        '
        'GenerateCompsComboBox1
        '
        Me.GenerateCompsComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenerateCompsComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.GenerateCompsComboBox1.FormattingEnabled = True
        Me.GenerateCompsComboBox1.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149"})
        Me.GenerateCompsComboBox1.Location = New System.Drawing.Point(482, 136)
        Me.GenerateCompsComboBox1.Name = "GenerateCompsComboBox1"
        Me.GenerateCompsComboBox1.Size = New System.Drawing.Size(111, 25)
        Me.GenerateCompsComboBox1.TabIndex = 86
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label60.Location = New System.Drawing.Point(479, 76)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(117, 13)
        Me.Label60.TabIndex = 87
        Me.Label60.Text = "Computername. Eg. lab"
        '
        'addtojoinButton5
        '
        Me.addtojoinButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addtojoinButton5.Location = New System.Drawing.Point(482, 211)
        Me.addtojoinButton5.Name = "addtojoinButton5"
        Me.addtojoinButton5.Size = New System.Drawing.Size(123, 81)
        Me.addtojoinButton5.TabIndex = 75
        Me.addtojoinButton5.Tag = "join"
        Me.addtojoinButton5.Text = "Add these computers to Step Three"
        Me.addtojoinButton5.UseVisualStyleBackColor = True
        '
        'JoinListView1
        '
        Me.JoinListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.JoinListView1.FullRowSelect = True
        Me.JoinListView1.Location = New System.Drawing.Point(9, 386)
        Me.JoinListView1.Name = "JoinListView1"
        Me.JoinListView1.Size = New System.Drawing.Size(875, 295)
        Me.JoinListView1.TabIndex = 77
        Me.JoinListView1.UseCompatibleStateImageBehavior = False
        Me.JoinListView1.View = System.Windows.Forms.View.Details
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!)
        Me.Label61.Location = New System.Drawing.Point(899, 433)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(135, 20)
        Me.Label61.TabIndex = 81
        Me.Label61.Text = "Running process"
        '
        'runninJOinsListBox2
        '
        Me.runninJOinsListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.runninJOinsListBox2.FormattingEnabled = True
        Me.runninJOinsListBox2.Location = New System.Drawing.Point(903, 456)
        Me.runninJOinsListBox2.Name = "runninJOinsListBox2"
        Me.runninJOinsListBox2.Size = New System.Drawing.Size(144, 225)
        Me.runninJOinsListBox2.TabIndex = 80
        Me.runninJOinsListBox2.Tag = "Install"
        '
        'clerjoinlogButton6
        '
        Me.clerjoinlogButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.clerjoinlogButton6.Location = New System.Drawing.Point(903, 371)
        Me.clerjoinlogButton6.Name = "clerjoinlogButton6"
        Me.clerjoinlogButton6.Size = New System.Drawing.Size(144, 48)
        Me.clerjoinlogButton6.TabIndex = 79
        Me.clerjoinlogButton6.Tag = "join"
        Me.clerjoinlogButton6.Text = "Clear join window."
        Me.clerjoinlogButton6.UseVisualStyleBackColor = True
        '
        'ClearjoinButton7
        '
        Me.ClearjoinButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.ClearjoinButton7.Location = New System.Drawing.Point(927, 235)
        Me.ClearjoinButton7.Name = "ClearjoinButton7"
        Me.ClearjoinButton7.Size = New System.Drawing.Size(113, 57)
        Me.ClearjoinButton7.TabIndex = 78
        Me.ClearjoinButton7.Tag = "join"
        Me.ClearjoinButton7.Text = "Clear computerlist"
        Me.ClearjoinButton7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button1SavetoFile)
        Me.TabPage8.Controls.Add(Me.Button1LoadFromFile)
        Me.TabPage8.Controls.Add(Me.Label56)
        Me.TabPage8.Controls.Add(Me.rebootCheckBox1)
        Me.TabPage8.Controls.Add(Me.RetriveUserstab)
        Me.TabPage8.Controls.Add(Me.Label51)
        Me.TabPage8.Controls.Add(Me.Label52)
        Me.TabPage8.Controls.Add(Me.retriveusersListBox1)
        Me.TabPage8.Controls.Add(Me.retriveusersButton1)
        Me.TabPage8.Controls.Add(Me.AddComputerUsersButton1)
        Me.TabPage8.Controls.Add(Me.addcomputersTextBox1)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.GenerateUsercomputersButton3)
        Me.TabPage8.Controls.Add(Me.GenerateComputersUSERSTextBox1)
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.TabPage8.Controls.Add(Me.GenerateUsersComboBox1)
        Me.TabPage8.Controls.Add(Me.Label55)
        Me.TabPage8.Controls.Add(Me.retriveusersCLEARLOGButton4)
        Me.TabPage8.Controls.Add(Me.retriveusersProgressBox2)
        Me.TabPage8.Controls.Add(Me.retriveusersClearComp)
        Me.TabPage8.Controls.Add(Me.retriveusersListView1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 34)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Retrieve users"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Button1SavetoFile
        '
        Me.Button1SavetoFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1SavetoFile.Location = New System.Drawing.Point(453, 294)
        Me.Button1SavetoFile.Name = "Button1SavetoFile"
        Me.Button1SavetoFile.Size = New System.Drawing.Size(93, 23)
        Me.Button1SavetoFile.TabIndex = 98
        Me.Button1SavetoFile.Tag = "savetofile"
        Me.Button1SavetoFile.Text = "Save to file"
        Me.Button1SavetoFile.UseVisualStyleBackColor = True
        '
        'Button1LoadFromFile
        '
        Me.Button1LoadFromFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1LoadFromFile.Location = New System.Drawing.Point(372, 294)
        Me.Button1LoadFromFile.Name = "Button1LoadFromFile"
        Me.Button1LoadFromFile.Size = New System.Drawing.Size(82, 23)
        Me.Button1LoadFromFile.TabIndex = 97
        Me.Button1LoadFromFile.Tag = "loadfromfile"
        Me.Button1LoadFromFile.Text = "Load from file"
        Me.Button1LoadFromFile.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.Red
        Me.Label56.Location = New System.Drawing.Point(70, 334)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(541, 17)
        Me.Label56.TabIndex = 96
        Me.Label56.Text = "Note: If a Remote Desktop user is logged on it will still show that no user is log" & _
            "ged on"
        '
        'rebootCheckBox1
        '
        Me.rebootCheckBox1.AutoSize = True
        Me.rebootCheckBox1.Location = New System.Drawing.Point(25, 316)
        Me.rebootCheckBox1.Name = "rebootCheckBox1"
        Me.rebootCheckBox1.Size = New System.Drawing.Size(491, 21)
        Me.rebootCheckBox1.TabIndex = 95
        Me.rebootCheckBox1.Text = "If this box is checked, computers with no logged on users will be rebooted!"
        Me.rebootCheckBox1.UseVisualStyleBackColor = True
        '
        'RetriveUserstab
        '
        Me.RetriveUserstab.AutoSize = True
        Me.RetriveUserstab.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.RetriveUserstab.Location = New System.Drawing.Point(8, 39)
        Me.RetriveUserstab.Name = "RetriveUserstab"
        Me.RetriveUserstab.Size = New System.Drawing.Size(357, 24)
        Me.RetriveUserstab.TabIndex = 94
        Me.RetriveUserstab.Text = "Retrieve logged on users from computers"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label51.Location = New System.Drawing.Point(750, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(119, 29)
        Me.Label51.TabIndex = 93
        Me.Label51.Text = "Step Two"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label52.Location = New System.Drawing.Point(379, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(119, 29)
        Me.Label52.TabIndex = 92
        Me.Label52.Text = "Step One"
        '
        'retriveusersListBox1
        '
        Me.retriveusersListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.retriveusersListBox1.FormattingEnabled = True
        Me.retriveusersListBox1.ItemHeight = 17
        Me.retriveusersListBox1.Location = New System.Drawing.Point(742, 51)
        Me.retriveusersListBox1.Name = "retriveusersListBox1"
        Me.retriveusersListBox1.Size = New System.Drawing.Size(173, 191)
        Me.retriveusersListBox1.TabIndex = 78
        '
        'retriveusersButton1
        '
        Me.retriveusersButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.retriveusersButton1.Location = New System.Drawing.Point(742, 255)
        Me.retriveusersButton1.Name = "retriveusersButton1"
        Me.retriveusersButton1.Size = New System.Drawing.Size(173, 63)
        Me.retriveusersButton1.TabIndex = 87
        Me.retriveusersButton1.Tag = "retriveusers"
        Me.retriveusersButton1.Text = "Retrive users from computers above"
        Me.retriveusersButton1.UseVisualStyleBackColor = True
        '
        'AddComputerUsersButton1
        '
        Me.AddComputerUsersButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.AddComputerUsersButton1.Location = New System.Drawing.Point(552, 246)
        Me.AddComputerUsersButton1.Name = "AddComputerUsersButton1"
        Me.AddComputerUsersButton1.Size = New System.Drawing.Size(129, 66)
        Me.AddComputerUsersButton1.TabIndex = 79
        Me.AddComputerUsersButton1.Tag = "retriveusers"
        Me.AddComputerUsersButton1.Text = "Add these computers to Step Three"
        Me.AddComputerUsersButton1.UseVisualStyleBackColor = True
        '
        'addcomputersTextBox1
        '
        Me.addcomputersTextBox1.AutoCompleteCustomSource.AddRange(New String() {"a-pc"})
        Me.addcomputersTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.addcomputersTextBox1.Location = New System.Drawing.Point(373, 71)
        Me.addcomputersTextBox1.Multiline = True
        Me.addcomputersTextBox1.Name = "addcomputersTextBox1"
        Me.addcomputersTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.addcomputersTextBox1.Size = New System.Drawing.Size(173, 223)
        Me.addcomputersTextBox1.TabIndex = 80
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label53.Location = New System.Drawing.Point(369, 46)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(202, 17)
        Me.Label53.TabIndex = 81
        Me.Label53.Text = "Manually add computers below"
        '
        'GenerateUsercomputersButton3
        '
        Me.GenerateUsercomputersButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.GenerateUsercomputersButton3.Location = New System.Drawing.Point(552, 181)
        Me.GenerateUsercomputersButton3.Name = "GenerateUsercomputersButton3"
        Me.GenerateUsercomputersButton3.Size = New System.Drawing.Size(111, 38)
        Me.GenerateUsercomputersButton3.TabIndex = 82
        Me.GenerateUsercomputersButton3.Tag = "retriveusers"
        Me.GenerateUsercomputersButton3.Text = "Generate"
        Me.GenerateUsercomputersButton3.UseVisualStyleBackColor = True
        '
        'GenerateComputersUSERSTextBox1
        '
        Me.GenerateComputersUSERSTextBox1.Location = New System.Drawing.Point(552, 108)
        Me.GenerateComputersUSERSTextBox1.Name = "GenerateComputersUSERSTextBox1"
        Me.GenerateComputersUSERSTextBox1.Size = New System.Drawing.Size(111, 23)
        Me.GenerateComputersUSERSTextBox1.TabIndex = 83
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label54.Location = New System.Drawing.Point(552, 67)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(155, 17)
        Me.Label54.TabIndex = 84
        Me.Label54.Text = "Or generate computers"
        '
        'GenerateUsersComboBox1
        '
        Me.GenerateUsersComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenerateUsersComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.GenerateUsersComboBox1.FormattingEnabled = True
        Me.GenerateUsersComboBox1.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149"})
        Me.GenerateUsersComboBox1.Location = New System.Drawing.Point(552, 144)
        Me.GenerateUsersComboBox1.Name = "GenerateUsersComboBox1"
        Me.GenerateUsersComboBox1.Size = New System.Drawing.Size(111, 25)
        Me.GenerateUsersComboBox1.TabIndex = 85
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label55.Location = New System.Drawing.Point(552, 89)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(156, 17)
        Me.Label55.TabIndex = 86
        Me.Label55.Text = "Computername. Eg. lab"
        '
        'retriveusersCLEARLOGButton4
        '
        Me.retriveusersCLEARLOGButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.retriveusersCLEARLOGButton4.Location = New System.Drawing.Point(899, 349)
        Me.retriveusersCLEARLOGButton4.Name = "retriveusersCLEARLOGButton4"
        Me.retriveusersCLEARLOGButton4.Size = New System.Drawing.Size(144, 47)
        Me.retriveusersCLEARLOGButton4.TabIndex = 91
        Me.retriveusersCLEARLOGButton4.Tag = "retriveusers"
        Me.retriveusersCLEARLOGButton4.Text = "Clear retrieve window."
        Me.retriveusersCLEARLOGButton4.UseVisualStyleBackColor = True
        '
        'retriveusersProgressBox2
        '
        Me.retriveusersProgressBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.retriveusersProgressBox2.FormattingEnabled = True
        Me.retriveusersProgressBox2.Location = New System.Drawing.Point(899, 414)
        Me.retriveusersProgressBox2.Name = "retriveusersProgressBox2"
        Me.retriveusersProgressBox2.Size = New System.Drawing.Size(144, 277)
        Me.retriveusersProgressBox2.TabIndex = 90
        Me.retriveusersProgressBox2.Tag = "retriveusers"
        '
        'retriveusersClearComp
        '
        Me.retriveusersClearComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.retriveusersClearComp.Location = New System.Drawing.Point(932, 255)
        Me.retriveusersClearComp.Name = "retriveusersClearComp"
        Me.retriveusersClearComp.Size = New System.Drawing.Size(113, 63)
        Me.retriveusersClearComp.TabIndex = 89
        Me.retriveusersClearComp.Tag = "retriveusers"
        Me.retriveusersClearComp.Text = "Clear computerlist"
        Me.retriveusersClearComp.UseVisualStyleBackColor = True
        '
        'retriveusersListView1
        '
        Me.retriveusersListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.retriveusersListView1.FullRowSelect = True
        Me.retriveusersListView1.Location = New System.Drawing.Point(13, 367)
        Me.retriveusersListView1.Name = "retriveusersListView1"
        Me.retriveusersListView1.Size = New System.Drawing.Size(862, 327)
        Me.retriveusersListView1.TabIndex = 88
        Me.retriveusersListView1.UseCompatibleStateImageBehavior = False
        Me.retriveusersListView1.View = System.Windows.Forms.View.Details
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.savepassword)
        Me.TabPage5.Controls.Add(Me.saveusername)
        Me.TabPage5.Controls.Add(Me.Panel6)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.UseImpersonateCheckBox2)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.UseUsernameCheckBox1)
        Me.TabPage5.Controls.Add(Me.passwordTextBox2)
        Me.TabPage5.Controls.Add(Me.usernameTextBox1)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.UseAuthButton1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Connection options"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'savepassword
        '
        Me.savepassword.AutoSize = True
        Me.savepassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.savepassword.Location = New System.Drawing.Point(43, 264)
        Me.savepassword.Name = "savepassword"
        Me.savepassword.Size = New System.Drawing.Size(191, 17)
        Me.savepassword.TabIndex = 13
        Me.savepassword.Text = "Save password(Warning, cleartext)"
        Me.savepassword.UseVisualStyleBackColor = True
        '
        'saveusername
        '
        Me.saveusername.AutoSize = True
        Me.saveusername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.saveusername.Location = New System.Drawing.Point(47, 158)
        Me.saveusername.Name = "saveusername"
        Me.saveusername.Size = New System.Drawing.Size(192, 17)
        Me.saveusername.TabIndex = 12
        Me.saveusername.Text = "Save username(Warning, cleartext)"
        Me.saveusername.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gray
        Me.Panel6.Location = New System.Drawing.Point(45, 70)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(317, 10)
        Me.Panel6.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label39.Location = New System.Drawing.Point(366, 206)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(520, 17)
        Me.Label39.TabIndex = 10
        Me.Label39.Text = "Password will only be avaible in this session and will be lost when application e" & _
            "xits"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label38.Location = New System.Drawing.Point(366, 134)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(408, 17)
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "Username will be saved in application and restored on next run."
        '
        'UseImpersonateCheckBox2
        '
        Me.UseImpersonateCheckBox2.AutoSize = True
        Me.UseImpersonateCheckBox2.Checked = True
        Me.UseImpersonateCheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseImpersonateCheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UseImpersonateCheckBox2.Location = New System.Drawing.Point(44, 350)
        Me.UseImpersonateCheckBox2.Name = "UseImpersonateCheckBox2"
        Me.UseImpersonateCheckBox2.Size = New System.Drawing.Size(332, 21)
        Me.UseImpersonateCheckBox2.TabIndex = 7
        Me.UseImpersonateCheckBox2.Text = "Use logged on user (Default and recommended)"
        Me.UseImpersonateCheckBox2.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!)
        Me.Label37.Location = New System.Drawing.Point(38, 199)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 26)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Password"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!)
        Me.Label36.Location = New System.Drawing.Point(42, 92)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 26)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Username"
        '
        'UseUsernameCheckBox1
        '
        Me.UseUsernameCheckBox1.AutoSize = True
        Me.UseUsernameCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UseUsernameCheckBox1.Location = New System.Drawing.Point(43, 314)
        Me.UseUsernameCheckBox1.Name = "UseUsernameCheckBox1"
        Me.UseUsernameCheckBox1.Size = New System.Drawing.Size(211, 21)
        Me.UseUsernameCheckBox1.TabIndex = 4
        Me.UseUsernameCheckBox1.Text = "Use username and password"
        Me.UseUsernameCheckBox1.UseVisualStyleBackColor = True
        '
        'passwordTextBox2
        '
        Me.passwordTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.passwordTextBox2.Location = New System.Drawing.Point(44, 235)
        Me.passwordTextBox2.Name = "passwordTextBox2"
        Me.passwordTextBox2.Size = New System.Drawing.Size(257, 23)
        Me.passwordTextBox2.TabIndex = 3
        Me.passwordTextBox2.UseSystemPasswordChar = True
        '
        'usernameTextBox1
        '
        Me.usernameTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.usernameTextBox1.Location = New System.Drawing.Point(43, 128)
        Me.usernameTextBox1.Name = "usernameTextBox1"
        Me.usernameTextBox1.Size = New System.Drawing.Size(257, 23)
        Me.usernameTextBox1.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!)
        Me.Label35.Location = New System.Drawing.Point(39, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(326, 26)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Change the authentication mode"
        '
        'UseAuthButton1
        '
        Me.UseAuthButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.UseAuthButton1.Location = New System.Drawing.Point(195, 389)
        Me.UseAuthButton1.Name = "UseAuthButton1"
        Me.UseAuthButton1.Size = New System.Drawing.Size(146, 28)
        Me.UseAuthButton1.TabIndex = 0
        Me.UseAuthButton1.Text = "Use these settings"
        Me.UseAuthButton1.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Label65)
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.Panel15)
        Me.TabPage6.Controls.Add(Me.Panel5)
        Me.TabPage6.Controls.Add(Me.Panel4)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.Label45)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.PictureBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "HowTo"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(45, 133)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(355, 51)
        Me.Label65.TabIndex = 75
        Me.Label65.Text = "When you join computers to a domain," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UAC control must be set to off on the remo" & _
            "te computer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Applies to Windows Vista and Windows 7"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label64.Location = New System.Drawing.Point(31, 109)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(253, 24)
        Me.Label64.TabIndex = 74
        Me.Label64.Text = "Joining computers to domain"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Gray
        Me.Panel15.Location = New System.Drawing.Point(25, 196)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(999, 14)
        Me.Panel15.TabIndex = 71
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gray
        Me.Panel5.ForeColor = System.Drawing.Color.Gray
        Me.Panel5.Location = New System.Drawing.Point(487, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(20, 106)
        Me.Panel5.TabIndex = 71
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gray
        Me.Panel4.Location = New System.Drawing.Point(26, 92)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(999, 14)
        Me.Panel4.TabIndex = 70
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label46.Location = New System.Drawing.Point(20, 222)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(331, 24)
        Me.Label46.TabIndex = 68
        Me.Label46.Text = "HowTo Enable remote administration?"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label47.Location = New System.Drawing.Point(23, 246)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(733, 85)
        Me.Label47.TabIndex = 67
        Me.Label47.Text = resources.GetString("Label47.Text")
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label45.Location = New System.Drawing.Point(553, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(370, 24)
        Me.Label45.TabIndex = 66
        Me.Label45.Text = "HowTo get parameters from an application:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label44.Location = New System.Drawing.Point(20, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(264, 24)
        Me.Label44.TabIndex = 65
        Me.Label44.Text = "Where are my settings stored?"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label42.Location = New System.Drawing.Point(22, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(371, 34)
        Me.Label42.TabIndex = 64
        Me.Label42.Text = "C:\Users\YourUserName\AppData\Local\www.installer-tools.example\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MultiInstaller.exe......\Version\user.co" & _
            "nfig"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!)
        Me.Label43.Location = New System.Drawing.Point(555, 42)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(348, 17)
        Me.Label43.TabIndex = 63
        Me.Label43.Text = "msiexec /i application.msi /qn /l* C:\temp\application.txt"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.MultiInstallerFirewall
        Me.PictureBox1.Location = New System.Drawing.Point(26, 346)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(974, 450)
        Me.PictureBox1.TabIndex = 69
        Me.PictureBox1.TabStop = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label57)
        Me.TabPage9.Controls.Add(Me.infoLabel55)
        Me.TabPage9.Controls.Add(Me.checkforupdatesButton1)
        Me.TabPage9.Controls.Add(Me.WebBrowser1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 34)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Updates"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label57.Location = New System.Drawing.Point(91, 45)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(246, 29)
        Me.Label57.TabIndex = 59
        Me.Label57.Text = "Your current version:"
        '
        'infoLabel55
        '
        Me.infoLabel55.AutoSize = True
        Me.infoLabel55.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.infoLabel55.Location = New System.Drawing.Point(354, 45)
        Me.infoLabel55.Name = "infoLabel55"
        Me.infoLabel55.Size = New System.Drawing.Size(95, 29)
        Me.infoLabel55.TabIndex = 58
        Me.infoLabel55.Text = "version"
        '
        'checkforupdatesButton1
        '
        Me.checkforupdatesButton1.Location = New System.Drawing.Point(633, 33)
        Me.checkforupdatesButton1.Name = "checkforupdatesButton1"
        Me.checkforupdatesButton1.Size = New System.Drawing.Size(166, 41)
        Me.checkforupdatesButton1.TabIndex = 2
        Me.checkforupdatesButton1.Text = "Check for updates"
        Me.checkforupdatesButton1.UseVisualStyleBackColor = True
        Me.checkforupdatesButton1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(36, 106)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1002, 560)
        Me.WebBrowser1.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Transparent
        Me.TabPage7.Controls.Add(Me.reggad)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Controls.Add(Me.infoLabel5)
        Me.TabPage7.Controls.Add(Me.donatePictureBox1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1058, 923)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "About"
        '
        'reggad
        '
        Me.reggad.AutoSize = True
        Me.reggad.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.reggad.Location = New System.Drawing.Point(242, 84)
        Me.reggad.Name = "reggad"
        Me.reggad.Size = New System.Drawing.Size(103, 29)
        Me.reggad.TabIndex = 60
        Me.reggad.Text = "Label58"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label41.Location = New System.Drawing.Point(408, 200)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(203, 29)
        Me.Label41.TabIndex = 59
        Me.Label41.Text = "www.installer-tools.example"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label34.Location = New System.Drawing.Point(241, 338)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(210, 29)
        Me.Label34.TabIndex = 58
        Me.Label34.Text = "Support my work:"
        Me.Label34.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label33.Location = New System.Drawing.Point(241, 268)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(106, 29)
        Me.Label33.TabIndex = 57
        Me.Label33.Text = "Version:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.Label32.Location = New System.Drawing.Point(241, 200)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 29)
        Me.Label32.TabIndex = 56
        Me.Label32.Text = "Homepage:"
        '
        'infoLabel5
        '
        Me.infoLabel5.AutoSize = True
        Me.infoLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.25!)
        Me.infoLabel5.Location = New System.Drawing.Point(408, 268)
        Me.infoLabel5.Name = "infoLabel5"
        Me.infoLabel5.Size = New System.Drawing.Size(95, 29)
        Me.infoLabel5.TabIndex = 54
        Me.infoLabel5.Text = "version"
        '
        'donatePictureBox1
        '
        Me.donatePictureBox1.Image = My.Resources.Resources.donate
        Me.donatePictureBox1.Location = New System.Drawing.Point(500, 353)
        Me.donatePictureBox1.Name = "donatePictureBox1"
        Me.donatePictureBox1.Size = New System.Drawing.Size(90, 27)
        Me.donatePictureBox1.TabIndex = 55
        Me.donatePictureBox1.TabStop = False
        Me.donatePictureBox1.Visible = False
        '
        'BackgroundWorker41
        '
        Me.BackgroundWorker41.WorkerReportsProgress = True
        Me.BackgroundWorker41.WorkerSupportsCancellation = True
        '
        'BackgroundWorker42
        '
        Me.BackgroundWorker42.WorkerReportsProgress = True
        Me.BackgroundWorker42.WorkerSupportsCancellation = True
        '
        'BackgroundWorker43
        '
        Me.BackgroundWorker43.WorkerReportsProgress = True
        Me.BackgroundWorker43.WorkerSupportsCancellation = True
        '
        'BackgroundWorker44
        '
        Me.BackgroundWorker44.WorkerReportsProgress = True
        Me.BackgroundWorker44.WorkerSupportsCancellation = True
        '
        'BackgroundWorker45
        '
        Me.BackgroundWorker45.WorkerReportsProgress = True
        Me.BackgroundWorker45.WorkerSupportsCancellation = True
        '
        'BackgroundWorker46
        '
        Me.BackgroundWorker46.WorkerReportsProgress = True
        Me.BackgroundWorker46.WorkerSupportsCancellation = True
        '
        'BackgroundWorker47
        '
        Me.BackgroundWorker47.WorkerReportsProgress = True
        Me.BackgroundWorker47.WorkerSupportsCancellation = True
        '
        'BackgroundWorker48
        '
        Me.BackgroundWorker48.WorkerReportsProgress = True
        Me.BackgroundWorker48.WorkerSupportsCancellation = True
        '
        'BackgroundWorker49
        '
        Me.BackgroundWorker49.WorkerReportsProgress = True
        Me.BackgroundWorker49.WorkerSupportsCancellation = True
        '
        'BackgroundWorker50
        '
        Me.BackgroundWorker50.WorkerReportsProgress = True
        Me.BackgroundWorker50.WorkerSupportsCancellation = True
        '
        'BackgroundWorker51
        '
        Me.BackgroundWorker51.WorkerReportsProgress = True
        Me.BackgroundWorker51.WorkerSupportsCancellation = True
        '
        'BackgroundWorker52
        '
        Me.BackgroundWorker52.WorkerReportsProgress = True
        Me.BackgroundWorker52.WorkerSupportsCancellation = True
        '
        'BackgroundWorker53
        '
        Me.BackgroundWorker53.WorkerReportsProgress = True
        Me.BackgroundWorker53.WorkerSupportsCancellation = True
        '
        'BackgroundWorker54
        '
        Me.BackgroundWorker54.WorkerReportsProgress = True
        Me.BackgroundWorker54.WorkerSupportsCancellation = True
        '
        'BackgroundWorker55
        '
        Me.BackgroundWorker55.WorkerReportsProgress = True
        Me.BackgroundWorker55.WorkerSupportsCancellation = True
        '
        'BackgroundWorker56
        '
        Me.BackgroundWorker56.WorkerReportsProgress = True
        Me.BackgroundWorker56.WorkerSupportsCancellation = True
        '
        'BackgroundWorker57
        '
        Me.BackgroundWorker57.WorkerReportsProgress = True
        Me.BackgroundWorker57.WorkerSupportsCancellation = True
        '
        'BackgroundWorker58
        '
        Me.BackgroundWorker58.WorkerReportsProgress = True
        Me.BackgroundWorker58.WorkerSupportsCancellation = True
        '
        'BackgroundWorker59
        '
        Me.BackgroundWorker59.WorkerReportsProgress = True
        Me.BackgroundWorker59.WorkerSupportsCancellation = True
        '
        'BackgroundWorker60
        '
        Me.BackgroundWorker60.WorkerReportsProgress = True
        Me.BackgroundWorker60.WorkerSupportsCancellation = True
        '
        'BackgroundWorker61
        '
        Me.BackgroundWorker61.WorkerReportsProgress = True
        Me.BackgroundWorker61.WorkerSupportsCancellation = True
        '
        'BackgroundWorker62
        '
        Me.BackgroundWorker62.WorkerReportsProgress = True
        Me.BackgroundWorker62.WorkerSupportsCancellation = True
        '
        'BackgroundWorker63
        '
        Me.BackgroundWorker63.WorkerReportsProgress = True
        Me.BackgroundWorker63.WorkerSupportsCancellation = True
        '
        'BackgroundWorker64
        '
        Me.BackgroundWorker64.WorkerReportsProgress = True
        Me.BackgroundWorker64.WorkerSupportsCancellation = True
        '
        'BackgroundWorker65
        '
        Me.BackgroundWorker65.WorkerReportsProgress = True
        Me.BackgroundWorker65.WorkerSupportsCancellation = True
        '
        'BackgroundWorker66
        '
        Me.BackgroundWorker66.WorkerReportsProgress = True
        Me.BackgroundWorker66.WorkerSupportsCancellation = True
        '
        'BackgroundWorker67
        '
        Me.BackgroundWorker67.WorkerReportsProgress = True
        Me.BackgroundWorker67.WorkerSupportsCancellation = True
        '
        'BackgroundWorker68
        '
        Me.BackgroundWorker68.WorkerReportsProgress = True
        Me.BackgroundWorker68.WorkerSupportsCancellation = True
        '
        'BackgroundWorker69
        '
        Me.BackgroundWorker69.WorkerReportsProgress = True
        Me.BackgroundWorker69.WorkerSupportsCancellation = True
        '
        'BackgroundWorker70
        '
        Me.BackgroundWorker70.WorkerReportsProgress = True
        Me.BackgroundWorker70.WorkerSupportsCancellation = True
        '
        'BackgroundWorker71
        '
        Me.BackgroundWorker71.WorkerReportsProgress = True
        Me.BackgroundWorker71.WorkerSupportsCancellation = True
        '
        'BackgroundWorker72
        '
        Me.BackgroundWorker72.WorkerReportsProgress = True
        Me.BackgroundWorker72.WorkerSupportsCancellation = True
        '
        'BackgroundWorker73
        '
        Me.BackgroundWorker73.WorkerReportsProgress = True
        Me.BackgroundWorker73.WorkerSupportsCancellation = True
        '
        'BackgroundWorker74
        '
        Me.BackgroundWorker74.WorkerReportsProgress = True
        Me.BackgroundWorker74.WorkerSupportsCancellation = True
        '
        'BackgroundWorker75
        '
        Me.BackgroundWorker75.WorkerReportsProgress = True
        Me.BackgroundWorker75.WorkerSupportsCancellation = True
        '
        'BackgroundWorker76
        '
        Me.BackgroundWorker76.WorkerReportsProgress = True
        Me.BackgroundWorker76.WorkerSupportsCancellation = True
        '
        'BackgroundWorker77
        '
        Me.BackgroundWorker77.WorkerReportsProgress = True
        Me.BackgroundWorker77.WorkerSupportsCancellation = True
        '
        'BackgroundWorker78
        '
        Me.BackgroundWorker78.WorkerReportsProgress = True
        Me.BackgroundWorker78.WorkerSupportsCancellation = True
        '
        'BackgroundWorker79
        '
        Me.BackgroundWorker79.WorkerReportsProgress = True
        Me.BackgroundWorker79.WorkerSupportsCancellation = True
        '
        'BackgroundWorker80
        '
        Me.BackgroundWorker80.WorkerReportsProgress = True
        Me.BackgroundWorker80.WorkerSupportsCancellation = True
        '
        'BackgroundWorker81
        '
        Me.BackgroundWorker81.WorkerReportsProgress = True
        Me.BackgroundWorker81.WorkerSupportsCancellation = True
        '
        'BackgroundWorker82
        '
        Me.BackgroundWorker82.WorkerReportsProgress = True
        Me.BackgroundWorker82.WorkerSupportsCancellation = True
        '
        'BackgroundWorker83
        '
        Me.BackgroundWorker83.WorkerReportsProgress = True
        Me.BackgroundWorker83.WorkerSupportsCancellation = True
        '
        'BackgroundWorker84
        '
        Me.BackgroundWorker84.WorkerReportsProgress = True
        Me.BackgroundWorker84.WorkerSupportsCancellation = True
        '
        'BackgroundWorker85
        '
        Me.BackgroundWorker85.WorkerReportsProgress = True
        Me.BackgroundWorker85.WorkerSupportsCancellation = True
        '
        'BackgroundWorker86
        '
        Me.BackgroundWorker86.WorkerReportsProgress = True
        Me.BackgroundWorker86.WorkerSupportsCancellation = True
        '
        'BackgroundWorker87
        '
        Me.BackgroundWorker87.WorkerReportsProgress = True
        Me.BackgroundWorker87.WorkerSupportsCancellation = True
        '
        'BackgroundWorker88
        '
        Me.BackgroundWorker88.WorkerReportsProgress = True
        Me.BackgroundWorker88.WorkerSupportsCancellation = True
        '
        'BackgroundWorker89
        '
        Me.BackgroundWorker89.WorkerReportsProgress = True
        Me.BackgroundWorker89.WorkerSupportsCancellation = True
        '
        'BackgroundWorker90
        '
        Me.BackgroundWorker90.WorkerReportsProgress = True
        Me.BackgroundWorker90.WorkerSupportsCancellation = True
        '
        'BackgroundWorker91
        '
        Me.BackgroundWorker91.WorkerReportsProgress = True
        Me.BackgroundWorker91.WorkerSupportsCancellation = True
        '
        'BackgroundWorker92
        '
        Me.BackgroundWorker92.WorkerReportsProgress = True
        Me.BackgroundWorker92.WorkerSupportsCancellation = True
        '
        'BackgroundWorker93
        '
        Me.BackgroundWorker93.WorkerReportsProgress = True
        Me.BackgroundWorker93.WorkerSupportsCancellation = True
        '
        'BackgroundWorker94
        '
        Me.BackgroundWorker94.WorkerReportsProgress = True
        Me.BackgroundWorker94.WorkerSupportsCancellation = True
        '
        'BackgroundWorker95
        '
        Me.BackgroundWorker95.WorkerReportsProgress = True
        Me.BackgroundWorker95.WorkerSupportsCancellation = True
        '
        'BackgroundWorker96
        '
        Me.BackgroundWorker96.WorkerReportsProgress = True
        Me.BackgroundWorker96.WorkerSupportsCancellation = True
        '
        'BackgroundWorker97
        '
        Me.BackgroundWorker97.WorkerReportsProgress = True
        Me.BackgroundWorker97.WorkerSupportsCancellation = True
        '
        'BackgroundWorker98
        '
        Me.BackgroundWorker98.WorkerReportsProgress = True
        Me.BackgroundWorker98.WorkerSupportsCancellation = True
        '
        'BackgroundWorker99
        '
        Me.BackgroundWorker99.WorkerReportsProgress = True
        Me.BackgroundWorker99.WorkerSupportsCancellation = True
        '
        'BackgroundWorker100
        '
        Me.BackgroundWorker100.WorkerReportsProgress = True
        Me.BackgroundWorker100.WorkerSupportsCancellation = True
        '
        'OpenFilecomputers
        '
        Me.OpenFilecomputers.FileName = "OpenFileComputers"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "MSI Network Installer Joiner"
        Me.NotifyIcon1.Visible = True
        '
        'MsiNetworkInstaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1113, 753)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MsiNetworkInstaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MSI Network Installer Domain Joiner"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.donatePictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
