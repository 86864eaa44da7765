Partial Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundWorker59 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker60 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker61 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker62 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker63 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker64 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker65 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker66 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker67 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker68 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker69 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker70 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker71 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker72 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker73 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker74 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker75 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker76 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker77 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker78 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker79 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker80 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PreconfigTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PreconfigTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PreConfigMSIButton2 As System.Windows.Forms.Button
    Friend WithEvents AddmypreconfigButton1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
