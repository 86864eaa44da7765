Partial Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundWorker105 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker106 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker107 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker108 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker109 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker110 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker111 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker112 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker113 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker114 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker115 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker116 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker117 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker118 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker119 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker120 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker121 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker122 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker123 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker124 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker125 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker126 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker127 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker128 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker129 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker130 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker131 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker132 As System.ComponentModel.BackgroundWorker

End Class
