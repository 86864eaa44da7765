Partial Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents addUninstallComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents addUninstallTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents addUninstallGenerateButton1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents addUninstallcomputerTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UninstallcomputerListBox2ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents addUninstallComputersButton2 As System.Windows.Forms.Button
    Friend WithEvents UninstallButton3 As System.Windows.Forms.Button
    Friend WithEvents UninstallListView1 As System.Windows.Forms.ListView
    Friend WithEvents InstalledAppsBackgroundWorker41 As System.ComponentModel.BackgroundWorker
    Friend WithEvents UninstallRensaButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearApplications As System.Windows.Forms.Button
    Friend WithEvents CancelApplicationsButton1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents UninstallrunningbackgroundsListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ClearUninstalllogButton1Button1 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker41 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker42 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker43 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker44 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker45 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker46 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker47 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker48 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker49 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker50 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker51 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker52 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker53 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker54 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker55 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker56 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker57 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker58 As System.ComponentModel.BackgroundWorker
End Class
