<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessViewer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessViewer))
        Me.ListViewPrc = New System.Windows.Forms.ListView()
        Me.CH_ProcName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CH_RAM = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CH_Pag = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenuProcesso = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KillProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BringToFrontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxSearch = New System.Windows.Forms.TextBox()
        Me.MenuProcesso.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListViewPrc
        '
        resources.ApplyResources(Me.ListViewPrc, "ListViewPrc")
        Me.ListViewPrc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_ProcName, Me.CH_RAM, Me.CH_Pag, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListViewPrc.ContextMenuStrip = Me.MenuProcesso
        Me.ListViewPrc.FullRowSelect = True
        Me.ListViewPrc.GridLines = True
        Me.ListViewPrc.Name = "ListViewPrc"
        Me.ListViewPrc.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewPrc.UseCompatibleStateImageBehavior = False
        Me.ListViewPrc.View = System.Windows.Forms.View.Details
        '
        'CH_ProcName
        '
        resources.ApplyResources(Me.CH_ProcName, "CH_ProcName")
        '
        'CH_RAM
        '
        resources.ApplyResources(Me.CH_RAM, "CH_RAM")
        '
        'CH_Pag
        '
        resources.ApplyResources(Me.CH_Pag, "CH_Pag")
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'MenuProcesso
        '
        resources.ApplyResources(Me.MenuProcesso, "MenuProcesso")
        Me.MenuProcesso.BackColor = System.Drawing.Color.White
        Me.MenuProcesso.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KillProcessToolStripMenuItem, Me.BringToFrontToolStripMenuItem})
        Me.MenuProcesso.Name = "MenuProcesso"
        Me.MenuProcesso.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'KillProcessToolStripMenuItem
        '
        resources.ApplyResources(Me.KillProcessToolStripMenuItem, "KillProcessToolStripMenuItem")
        Me.KillProcessToolStripMenuItem.Name = "KillProcessToolStripMenuItem"
        '
        'BringToFrontToolStripMenuItem
        '
        resources.ApplyResources(Me.BringToFrontToolStripMenuItem, "BringToFrontToolStripMenuItem")
        Me.BringToFrontToolStripMenuItem.Name = "BringToFrontToolStripMenuItem"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1250
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "NumberProcesses", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label2.Name = "Label2"
        Me.Label2.Text = My.MySettings.Default.NumberProcesses
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TextBoxSearch
        '
        resources.ApplyResources(Me.TextBoxSearch, "TextBoxSearch")
        Me.TextBoxSearch.Name = "TextBoxSearch"
        '
        'ProcessViewer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TextBoxSearch)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListViewPrc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ProcessViewer"
        Me.MenuProcesso.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListViewPrc As System.Windows.Forms.ListView
    Friend WithEvents CH_ProcName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_RAM As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Pag As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuProcesso As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KillProcessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BringToFrontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox

End Class
