<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ButtonCPU = New System.Windows.Forms.Button()
        Me.ButtonProcesses = New System.Windows.Forms.Button()
        Me.ButtonHardware = New System.Windows.Forms.Button()
        Me.ButtonNetwork = New System.Windows.Forms.Button()
        Me.ButtonSystem = New System.Windows.Forms.Button()
        Me.ButtonAbout = New System.Windows.Forms.Button()
        Me.ButtonUpdates = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TimerUsage = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ButtonCPU
        '
        resources.ApplyResources(Me.ButtonCPU, "ButtonCPU")
        Me.ButtonCPU.Name = "ButtonCPU"
        Me.ButtonCPU.UseVisualStyleBackColor = True
        '
        'ButtonProcesses
        '
        resources.ApplyResources(Me.ButtonProcesses, "ButtonProcesses")
        Me.ButtonProcesses.Name = "ButtonProcesses"
        Me.ButtonProcesses.UseVisualStyleBackColor = True
        '
        'ButtonHardware
        '
        resources.ApplyResources(Me.ButtonHardware, "ButtonHardware")
        Me.ButtonHardware.Name = "ButtonHardware"
        Me.ButtonHardware.UseVisualStyleBackColor = True
        '
        'ButtonNetwork
        '
        resources.ApplyResources(Me.ButtonNetwork, "ButtonNetwork")
        Me.ButtonNetwork.Name = "ButtonNetwork"
        Me.ButtonNetwork.UseVisualStyleBackColor = True
        '
        'ButtonSystem
        '
        resources.ApplyResources(Me.ButtonSystem, "ButtonSystem")
        Me.ButtonSystem.Name = "ButtonSystem"
        Me.ButtonSystem.UseVisualStyleBackColor = True
        '
        'ButtonAbout
        '
        resources.ApplyResources(Me.ButtonAbout, "ButtonAbout")
        Me.ButtonAbout.Name = "ButtonAbout"
        Me.ButtonAbout.UseVisualStyleBackColor = True
        '
        'ButtonUpdates
        '
        resources.ApplyResources(Me.ButtonUpdates, "ButtonUpdates")
        Me.ButtonUpdates.Name = "ButtonUpdates"
        Me.ButtonUpdates.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TimerUsage
        '
        Me.TimerUsage.Enabled = True
        Me.TimerUsage.Interval = 1000
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButtonUpdates)
        Me.Controls.Add(Me.ButtonAbout)
        Me.Controls.Add(Me.ButtonSystem)
        Me.Controls.Add(Me.ButtonNetwork)
        Me.Controls.Add(Me.ButtonHardware)
        Me.Controls.Add(Me.ButtonProcesses)
        Me.Controls.Add(Me.ButtonCPU)
        Me.Name = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonCPU As System.Windows.Forms.Button
    Friend WithEvents ButtonProcesses As System.Windows.Forms.Button
    Friend WithEvents ButtonHardware As System.Windows.Forms.Button
    Friend WithEvents ButtonNetwork As System.Windows.Forms.Button
    Friend WithEvents ButtonSystem As System.Windows.Forms.Button
    Friend WithEvents ButtonAbout As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdates As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TimerUsage As System.Windows.Forms.Timer
End Class
