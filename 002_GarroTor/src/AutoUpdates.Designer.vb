<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoUpdates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoUpdates))
        Me.WebUpdate = New System.Windows.Forms.WebBrowser()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelwebVersion = New System.Windows.Forms.Label()
        Me.ButtonCan = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'WebUpdate
        '
        resources.ApplyResources(Me.WebUpdate, "WebUpdate")
        Me.WebUpdate.AllowNavigation = False
        Me.WebUpdate.AllowWebBrowserDrop = False
        Me.WebUpdate.IsWebBrowserContextMenuEnabled = False
        Me.WebUpdate.Name = "WebUpdate"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'LabelwebVersion
        '
        resources.ApplyResources(Me.LabelwebVersion, "LabelwebVersion")
        Me.LabelwebVersion.Name = "LabelwebVersion"
        '
        'ButtonCan
        '
        resources.ApplyResources(Me.ButtonCan, "ButtonCan")
        Me.ButtonCan.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCan.Name = "ButtonCan"
        Me.ButtonCan.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        resources.ApplyResources(Me.ButtonUpdate, "ButtonUpdate")
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "GaltavoVersion", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label4.Name = "Label4"
        Me.Label4.Text = My.MySettings.Default.GaltavoVersion
        '
        'AutoUpdates
        '
        Me.AcceptButton = Me.ButtonUpdate
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonCan
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonCan)
        Me.Controls.Add(Me.LabelwebVersion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebUpdate)
        Me.Name = "AutoUpdates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebUpdate As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelwebVersion As System.Windows.Forms.Label
    Friend WithEvents ButtonCan As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
End Class
