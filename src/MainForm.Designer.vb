<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.pbxChangeFolder = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lvFolders = New System.Windows.Forms.ListView
        Me.pbxInfo = New System.Windows.Forms.PictureBox
        CType(Me.pbxChangeFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fbd
        '
        Me.fbd.ShowNewFolderButton = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find:"
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(70, 12)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(440, 20)
        Me.txtSearch.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtSearch, "Enter some or all of the folder name here")
        '
        'pbxChangeFolder
        '
        Me.pbxChangeFolder.Image = CType(resources.GetObject("pbxChangeFolder.Image"), System.Drawing.Image)
        Me.pbxChangeFolder.Location = New System.Drawing.Point(12, 12)
        Me.pbxChangeFolder.Name = "pbxChangeFolder"
        Me.pbxChangeFolder.Size = New System.Drawing.Size(16, 16)
        Me.pbxChangeFolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbxChangeFolder.TabIndex = 2
        Me.pbxChangeFolder.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxChangeFolder, "Select a new base folder")
        '
        'lvFolders
        '
        Me.lvFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFolders.Location = New System.Drawing.Point(12, 38)
        Me.lvFolders.MultiSelect = False
        Me.lvFolders.Name = "lvFolders"
        Me.lvFolders.Size = New System.Drawing.Size(498, 234)
        Me.lvFolders.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.lvFolders, "Double click a folder to open it")
        Me.lvFolders.UseCompatibleStateImageBehavior = False
        Me.lvFolders.View = System.Windows.Forms.View.List
        '
        'pbxInfo
        '
        Me.pbxInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbxInfo.BackColor = System.Drawing.SystemColors.Window
        Me.pbxInfo.Image = CType(resources.GetObject("pbxInfo.Image"), System.Drawing.Image)
        Me.pbxInfo.Location = New System.Drawing.Point(492, 254)
        Me.pbxInfo.Name = "pbxInfo"
        Me.pbxInfo.Size = New System.Drawing.Size(16, 16)
        Me.pbxInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbxInfo.TabIndex = 2
        Me.pbxInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxInfo, "Click for a little more info about Folder Finder.")
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 284)
        Me.Controls.Add(Me.pbxInfo)
        Me.Controls.Add(Me.lvFolders)
        Me.Controls.Add(Me.pbxChangeFolder)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.Text = "Folder Finder"
        CType(Me.pbxChangeFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents pbxChangeFolder As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lvFolders As System.Windows.Forms.ListView
    Friend WithEvents pbxInfo As System.Windows.Forms.PictureBox

End Class
