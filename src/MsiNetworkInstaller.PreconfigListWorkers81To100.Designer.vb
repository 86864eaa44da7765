Partial Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    Friend WithEvents PreconfigListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PreconfigSavesTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigSavesTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigSavesTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigSavesTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigSavesTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PreconfigComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DeleteConfigButton2 As System.Windows.Forms.Button
    Friend WithEvents SaveConfigsButton1 As System.Windows.Forms.Button
    Friend WithEvents InstallingWithLabel As System.Windows.Forms.Label
    Friend WithEvents UsepreconfigCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents InstallingWithAppLabel As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker81 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker82 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker83 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker84 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker85 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker86 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker87 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker88 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker89 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker90 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker91 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker92 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker93 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker94 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker95 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker96 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker97 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker98 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker99 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker100 As System.ComponentModel.BackgroundWorker

End Class
