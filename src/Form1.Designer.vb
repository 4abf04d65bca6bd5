<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectSourceFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectSaveFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertMSGToEMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuyNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.source = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.destination = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.convert = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Exit_software = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.source_text = New System.Windows.Forms.TextBox()
        Me.saving_text = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ConvertMSGtoEML = New System.Windows.Forms.Button()
        Me.BCancel = New System.Windows.Forms.Button()
        Me.logs = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(620, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectSourceFolderToolStripMenuItem, Me.SelectSaveFolderToolStripMenuItem, Me.ConvertMSGToEMLToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'SelectSourceFolderToolStripMenuItem
        '
        Me.SelectSourceFolderToolStripMenuItem.Name = "SelectSourceFolderToolStripMenuItem"
        Me.SelectSourceFolderToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.SelectSourceFolderToolStripMenuItem.Text = "Select Source Folder"
        '
        'SelectSaveFolderToolStripMenuItem
        '
        Me.SelectSaveFolderToolStripMenuItem.Name = "SelectSaveFolderToolStripMenuItem"
        Me.SelectSaveFolderToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.SelectSaveFolderToolStripMenuItem.Text = "Select Save Folder"
        '
        'ConvertMSGToEMLToolStripMenuItem
        '
        Me.ConvertMSGToEMLToolStripMenuItem.Name = "ConvertMSGToEMLToolStripMenuItem"
        Me.ConvertMSGToEMLToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ConvertMSGToEMLToolStripMenuItem.Text = "Convert MSG to EML"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoftwareContentToolStripMenuItem, Me.AboutToolStripMenuItem, Me.BuyNowToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'SoftwareContentToolStripMenuItem
        '
        Me.SoftwareContentToolStripMenuItem.Name = "SoftwareContentToolStripMenuItem"
        Me.SoftwareContentToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SoftwareContentToolStripMenuItem.Text = "Software Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'BuyNowToolStripMenuItem
        '
        Me.BuyNowToolStripMenuItem.Name = "BuyNowToolStripMenuItem"
        Me.BuyNowToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.BuyNowToolStripMenuItem.Text = "Buy Now"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(486, 114)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 25)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Source Folders"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.main_strip
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(50, 50)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.source, Me.ToolStripSeparator1, Me.destination, Me.ToolStripSeparator2, Me.convert, Me.ToolStripSeparator3, Me.Help, Me.ToolStripSeparator4, Me.Exit_software, Me.ToolStripSeparator5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(620, 70)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'source
        '
        Me.source.Image = My.Resources.Resources._1362495955_folder_with_file
        Me.source.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.source.Name = "source"
        Me.source.Size = New System.Drawing.Size(77, 67)
        Me.source.Text = "Source Folder"
        Me.source.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 70)
        '
        'destination
        '
        Me.destination.Image = My.Resources.Resources._1362496628_stock_folder_move
        Me.destination.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.destination.Name = "destination"
        Me.destination.Size = New System.Drawing.Size(68, 67)
        Me.destination.Text = "Save Folder"
        Me.destination.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.destination.ToolTipText = "Save Folder"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 70)
        '
        'convert
        '
        Me.convert.Image = My.Resources.Resources._1276016989_refresh_red
        Me.convert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.convert.Name = "convert"
        Me.convert.Size = New System.Drawing.Size(109, 67)
        Me.convert.Text = "Convert MSG to EML"
        Me.convert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 70)
        '
        'Help
        '
        Me.Help.Image = My.Resources.Resources._1362497644_system_help
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(79, 67)
        Me.Help.Text = "Software Help"
        Me.Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 70)
        '
        'Exit_software
        '
        Me.Exit_software.Image = My.Resources.Resources._1362497715_exit
        Me.Exit_software.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Exit_software.Name = "Exit_software"
        Me.Exit_software.Size = New System.Drawing.Size(54, 67)
        Me.Exit_software.Text = "Exit"
        Me.Exit_software.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 70)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Source Path:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select Saving Location:"
        '
        'source_text
        '
        Me.source_text.Location = New System.Drawing.Point(138, 117)
        Me.source_text.Name = "source_text"
        Me.source_text.Size = New System.Drawing.Size(342, 20)
        Me.source_text.TabIndex = 6
        '
        'saving_text
        '
        Me.saving_text.Location = New System.Drawing.Point(138, 151)
        Me.saving_text.Name = "saving_text"
        Me.saving_text.Size = New System.Drawing.Size(342, 20)
        Me.saving_text.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(487, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 25)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Saving Folder"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(17, 177)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(243, 17)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "Sub- Folder -- if you want to convert sub-folder"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 350)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(620, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel1.Text = "www.briviria.com"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 237)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(597, 19)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 11
        '
        'ConvertMSGtoEML
        '
        Me.ConvertMSGtoEML.Location = New System.Drawing.Point(19, 200)
        Me.ConvertMSGtoEML.Name = "ConvertMSGtoEML"
        Me.ConvertMSGtoEML.Size = New System.Drawing.Size(136, 28)
        Me.ConvertMSGtoEML.TabIndex = 12
        Me.ConvertMSGtoEML.Text = "Convert MSG to EML"
        Me.ConvertMSGtoEML.UseVisualStyleBackColor = True
        '
        'BCancel
        '
        Me.BCancel.Location = New System.Drawing.Point(163, 200)
        Me.BCancel.Name = "BCancel"
        Me.BCancel.Size = New System.Drawing.Size(125, 27)
        Me.BCancel.TabIndex = 13
        Me.BCancel.Text = "Cancel"
        Me.BCancel.UseVisualStyleBackColor = True
        '
        'logs
        '
        Me.logs.Location = New System.Drawing.Point(14, 270)
        Me.logs.Multiline = True
        Me.logs.Name = "logs"
        Me.logs.Size = New System.Drawing.Size(593, 71)
        Me.logs.TabIndex = 14
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 372)
        Me.Controls.Add(Me.logs)
        Me.Controls.Add(Me.BCancel)
        Me.Controls.Add(Me.ConvertMSGtoEML)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.saving_text)
        Me.Controls.Add(Me.source_text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BriviRia MSG to EML Converter: Demo Version 1.0"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents source As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents destination As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents convert As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Exit_software As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents source_text As System.Windows.Forms.TextBox
    Friend WithEvents saving_text As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ConvertMSGtoEML As System.Windows.Forms.Button
    Friend WithEvents BCancel As System.Windows.Forms.Button
    Friend WithEvents logs As System.Windows.Forms.TextBox
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectSourceFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectSaveFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertMSGToEMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareContentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
