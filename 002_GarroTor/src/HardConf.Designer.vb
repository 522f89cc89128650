<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HardConf
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HardConf))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabProc = New System.Windows.Forms.TabPage()
        Me.LabelPCores = New System.Windows.Forms.Label()
        Me.LabelPClock = New System.Windows.Forms.Label()
        Me.LabelPname = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabRAM = New System.Windows.Forms.TabPage()
        Me.PBRam = New System.Windows.Forms.ProgressBar()
        Me.LabelAvRAM = New System.Windows.Forms.Label()
        Me.LabelAmountRAM = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabVideo = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DataGridViewSoundCard = New System.Windows.Forms.DataGridView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabBattery = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PBBattery = New System.Windows.Forms.ProgressBar()
        Me.LabelBatteryLife = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BGwk1 = New System.ComponentModel.BackgroundWorker()
        Me.BGBattery = New System.ComponentModel.BackgroundWorker()
        Me.TimerHardConf = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabProc.SuspendLayout()
        Me.TabRAM.SuspendLayout()
        Me.TabVideo.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridViewSoundCard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBattery.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabProc)
        Me.TabControl1.Controls.Add(Me.TabRAM)
        Me.TabControl1.Controls.Add(Me.TabVideo)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabBattery)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabProc
        '
        Me.TabProc.Controls.Add(Me.LabelPCores)
        Me.TabProc.Controls.Add(Me.LabelPClock)
        Me.TabProc.Controls.Add(Me.LabelPname)
        Me.TabProc.Controls.Add(Me.Label3)
        Me.TabProc.Controls.Add(Me.Label2)
        Me.TabProc.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.TabProc, "TabProc")
        Me.TabProc.Name = "TabProc"
        Me.TabProc.UseVisualStyleBackColor = True
        '
        'LabelPCores
        '
        resources.ApplyResources(Me.LabelPCores, "LabelPCores")
        Me.LabelPCores.Name = "LabelPCores"
        '
        'LabelPClock
        '
        resources.ApplyResources(Me.LabelPClock, "LabelPClock")
        Me.LabelPClock.Name = "LabelPClock"
        '
        'LabelPname
        '
        resources.ApplyResources(Me.LabelPname, "LabelPname")
        Me.LabelPname.Name = "LabelPname"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TabRAM
        '
        Me.TabRAM.Controls.Add(Me.PBRam)
        Me.TabRAM.Controls.Add(Me.LabelAvRAM)
        Me.TabRAM.Controls.Add(Me.LabelAmountRAM)
        Me.TabRAM.Controls.Add(Me.Label5)
        Me.TabRAM.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.TabRAM, "TabRAM")
        Me.TabRAM.Name = "TabRAM"
        Me.TabRAM.UseVisualStyleBackColor = True
        '
        'PBRam
        '
        resources.ApplyResources(Me.PBRam, "PBRam")
        Me.PBRam.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PBRam_Value", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PBRam.Name = "PBRam"
        Me.PBRam.Value = My.MySettings.Default.PBRam_Value
        '
        'LabelAvRAM
        '
        resources.ApplyResources(Me.LabelAvRAM, "LabelAvRAM")
        Me.LabelAvRAM.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BIavailableRAM", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelAvRAM.Name = "LabelAvRAM"
        Me.LabelAvRAM.Text = My.MySettings.Default.BIavailableRAM
        '
        'LabelAmountRAM
        '
        resources.ApplyResources(Me.LabelAmountRAM, "LabelAmountRAM")
        Me.LabelAmountRAM.Name = "LabelAmountRAM"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TabVideo
        '
        Me.TabVideo.Controls.Add(Me.Label27)
        Me.TabVideo.Controls.Add(Me.Label26)
        Me.TabVideo.Controls.Add(Me.Label25)
        Me.TabVideo.Controls.Add(Me.Label24)
        Me.TabVideo.Controls.Add(Me.Label10)
        Me.TabVideo.Controls.Add(Me.Label11)
        Me.TabVideo.Controls.Add(Me.Label6)
        Me.TabVideo.Controls.Add(Me.Label7)
        Me.TabVideo.Controls.Add(Me.Label9)
        Me.TabVideo.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.TabVideo, "TabVideo")
        Me.TabVideo.Name = "TabVideo"
        Me.TabVideo.UseVisualStyleBackColor = True
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "VerticalResolution", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label26.Name = "Label26"
        Me.Label26.Text = My.MySettings.Default.VerticalResolution
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HorizontalResolution", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label25.Name = "Label25"
        Me.Label25.Text = My.MySettings.Default.HorizontalResolution
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DriverVersion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label10.Name = "Label10"
        Me.Label10.Text = My.MySettings.Default.DriverVersion
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DedicatedMemory", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label9.Name = "Label9"
        Me.Label9.Text = My.MySettings.Default.DedicatedMemory
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "VideoCardName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label8.Name = "Label8"
        Me.Label8.Text = My.MySettings.Default.VideoCardName
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.DataGridViewSoundCard)
        Me.TabPage2.Controls.Add(Me.Label28)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'DataGridViewSoundCard
        '
        Me.DataGridViewSoundCard.AllowUserToAddRows = False
        Me.DataGridViewSoundCard.AllowUserToDeleteRows = False
        Me.DataGridViewSoundCard.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewSoundCard, "DataGridViewSoundCard")
        Me.DataGridViewSoundCard.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewSoundCard.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridViewSoundCard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewSoundCard.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewSoundCard.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSoundCard.MultiSelect = False
        Me.DataGridViewSoundCard.Name = "DataGridViewSoundCard"
        Me.DataGridViewSoundCard.ReadOnly = True
        Me.DataGridViewSoundCard.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewSoundCard.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewSoundCard.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewSoundCard.ShowEditingIcon = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'TabBattery
        '
        Me.TabBattery.Controls.Add(Me.Label23)
        Me.TabBattery.Controls.Add(Me.PBBattery)
        Me.TabBattery.Controls.Add(Me.LabelBatteryLife)
        Me.TabBattery.Controls.Add(Me.Label22)
        Me.TabBattery.Controls.Add(Me.Label20)
        Me.TabBattery.Controls.Add(Me.Label18)
        Me.TabBattery.Controls.Add(Me.Label21)
        Me.TabBattery.Controls.Add(Me.Label19)
        resources.ApplyResources(Me.TabBattery, "TabBattery")
        Me.TabBattery.Name = "TabBattery"
        Me.TabBattery.UseVisualStyleBackColor = True
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'PBBattery
        '
        resources.ApplyResources(Me.PBBattery, "PBBattery")
        Me.PBBattery.Name = "PBBattery"
        '
        'LabelBatteryLife
        '
        resources.ApplyResources(Me.LabelBatteryLife, "LabelBatteryLife")
        Me.LabelBatteryLife.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LifeBattery", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelBatteryLife.Name = "LabelBatteryLife"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BatteryChem", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label21.Name = "Label21"
        Me.Label21.Text = My.MySettings.Default.BatteryChem
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BatteryName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label19.Name = "Label19"
        Me.Label19.Text = My.MySettings.Default.BatteryName
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BIOSVersion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label17.Name = "Label17"
        Me.Label17.Text = My.MySettings.Default.BIOSVersion
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BIOSManifacturer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label16.Name = "Label16"
        Me.Label16.Text = My.MySettings.Default.BIOSManifacturer
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BIOSName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label15.Name = "Label15"
        Me.Label15.Text = My.MySettings.Default.BIOSName
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'BGwk1
        '
        Me.BGwk1.WorkerReportsProgress = True
        Me.BGwk1.WorkerSupportsCancellation = True
        '
        'BGBattery
        '
        Me.BGBattery.WorkerReportsProgress = True
        Me.BGBattery.WorkerSupportsCancellation = True
        '
        'HardConf
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "HardConf"
        Me.TabControl1.ResumeLayout(False)
        Me.TabProc.ResumeLayout(False)
        Me.TabProc.PerformLayout()
        Me.TabRAM.ResumeLayout(False)
        Me.TabRAM.PerformLayout()
        Me.TabVideo.ResumeLayout(False)
        Me.TabVideo.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridViewSoundCard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBattery.ResumeLayout(False)
        Me.TabBattery.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabProc As System.Windows.Forms.TabPage
    Friend WithEvents LabelPClock As System.Windows.Forms.Label
    Friend WithEvents LabelPname As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabRAM As System.Windows.Forms.TabPage
    Friend WithEvents TabVideo As System.Windows.Forms.TabPage
    Friend WithEvents TabBattery As System.Windows.Forms.TabPage
    Friend WithEvents LabelPCores As System.Windows.Forms.Label
    Friend WithEvents BGwk1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelAvRAM As System.Windows.Forms.Label
    Friend WithEvents LabelAmountRAM As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PBRam As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LabelBatteryLife As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PBBattery As System.Windows.Forms.ProgressBar
    Friend WithEvents BGBattery As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewSoundCard As System.Windows.Forms.DataGridView
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TimerHardConf As System.Windows.Forms.Timer
End Class
