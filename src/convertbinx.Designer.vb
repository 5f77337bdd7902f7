<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class convertbinx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(convertbinx))
        Me.choosebinxbtn = New System.Windows.Forms.Button()
        Me.selectbinx = New System.Windows.Forms.OpenFileDialog()
        Me.choosebinx = New System.Windows.Forms.TextBox()
        Me.convert = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.mainmenu = New System.Windows.Forms.MenuStrip()
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDLOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunPDLOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.mainmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'choosebinxbtn
        '
        resources.ApplyResources(Me.choosebinxbtn, "choosebinxbtn")
        Me.choosebinxbtn.Name = "choosebinxbtn"
        Me.choosebinxbtn.UseVisualStyleBackColor = True
        '
        'selectbinx
        '
        Me.selectbinx.FileName = "Choose BinX"
        '
        'choosebinx
        '
        resources.ApplyResources(Me.choosebinx, "choosebinx")
        Me.choosebinx.Name = "choosebinx"
        '
        'convert
        '
        resources.ApplyResources(Me.convert, "convert")
        Me.convert.Name = "convert"
        Me.convert.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.convert)
        Me.GroupBox1.Controls.Add(Me.choosebinx)
        Me.GroupBox1.Controls.Add(Me.choosebinxbtn)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'mainmenu
        '
        Me.mainmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeToolStripMenuItem, Me.PDLOSToolStripMenuItem, Me.AboutToolStripMenuItem})
        resources.ApplyResources(Me.mainmenu, "mainmenu")
        Me.mainmenu.Name = "mainmenu"
        '
        'HomeToolStripMenuItem
        '
        Me.HomeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitToolStripMenuItem})
        Me.HomeToolStripMenuItem.Name = "HomeToolStripMenuItem"
        resources.ApplyResources(Me.HomeToolStripMenuItem, "HomeToolStripMenuItem")
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        resources.ApplyResources(Me.QuitToolStripMenuItem, "QuitToolStripMenuItem")
        '
        'PDLOSToolStripMenuItem
        '
        Me.PDLOSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunPDLOSToolStripMenuItem, Me.CodeToolStripMenuItem})
        Me.PDLOSToolStripMenuItem.Name = "PDLOSToolStripMenuItem"
        resources.ApplyResources(Me.PDLOSToolStripMenuItem, "PDLOSToolStripMenuItem")
        '
        'RunPDLOSToolStripMenuItem
        '
        Me.RunPDLOSToolStripMenuItem.Name = "RunPDLOSToolStripMenuItem"
        resources.ApplyResources(Me.RunPDLOSToolStripMenuItem, "RunPDLOSToolStripMenuItem")
        '
        'CodeToolStripMenuItem
        '
        Me.CodeToolStripMenuItem.Name = "CodeToolStripMenuItem"
        resources.ApplyResources(Me.CodeToolStripMenuItem, "CodeToolStripMenuItem")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'convertbinx
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.mainmenu)
        Me.MainMenuStrip = Me.mainmenu
        Me.Name = "convertbinx"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.mainmenu.ResumeLayout(False)
        Me.mainmenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents choosebinxbtn As System.Windows.Forms.Button
    Friend WithEvents selectbinx As System.Windows.Forms.OpenFileDialog
    Friend WithEvents choosebinx As System.Windows.Forms.TextBox
    Friend WithEvents convert As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents mainmenu As System.Windows.Forms.MenuStrip
    Friend WithEvents HomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDLOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunPDLOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
