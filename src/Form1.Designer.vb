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
        Me.btngetdata = New System.Windows.Forms.Button
        Me.lblwith = New System.Windows.Forms.Label
        Me.tbxfolder = New System.Windows.Forms.TextBox
        Me.btngetfolder = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btndelete = New System.Windows.Forms.Button
        Me.tbxMinSize = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbxtotal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbxsmall = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbxapproved = New System.Windows.Forms.TextBox
        Me.cbxdeletenonjpeg = New System.Windows.Forms.CheckBox
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btngetdata
        '
        Me.btngetdata.Location = New System.Drawing.Point(400, 18)
        Me.btngetdata.Name = "btngetdata"
        Me.btngetdata.Size = New System.Drawing.Size(75, 23)
        Me.btngetdata.TabIndex = 0
        Me.btngetdata.Text = "Select files"
        Me.btngetdata.UseVisualStyleBackColor = True
        '
        'lblwith
        '
        Me.lblwith.AutoSize = True
        Me.lblwith.Location = New System.Drawing.Point(70, 141)
        Me.lblwith.Name = "lblwith"
        Me.lblwith.Size = New System.Drawing.Size(0, 13)
        Me.lblwith.TabIndex = 3
        '
        'tbxfolder
        '
        Me.tbxfolder.Location = New System.Drawing.Point(11, 34)
        Me.tbxfolder.Name = "tbxfolder"
        Me.tbxfolder.Size = New System.Drawing.Size(384, 20)
        Me.tbxfolder.TabIndex = 10
        '
        'btngetfolder
        '
        Me.btngetfolder.Location = New System.Drawing.Point(401, 33)
        Me.btngetfolder.Name = "btngetfolder"
        Me.btngetfolder.Size = New System.Drawing.Size(99, 23)
        Me.btngetfolder.TabIndex = 9
        Me.btngetfolder.Text = "Select path"
        Me.btngetfolder.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(11, 421)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(489, 23)
        Me.btndelete.TabIndex = 11
        Me.btndelete.Text = "Delete selected"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'tbxMinSize
        '
        Me.tbxMinSize.Location = New System.Drawing.Point(163, 20)
        Me.tbxMinSize.Name = "tbxMinSize"
        Me.tbxMinSize.Size = New System.Drawing.Size(91, 20)
        Me.tbxMinSize.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Select min. image size in pxels"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 456)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Total:"
        '
        'tbxtotal
        '
        Me.tbxtotal.Location = New System.Drawing.Point(50, 453)
        Me.tbxtotal.Name = "tbxtotal"
        Me.tbxtotal.Size = New System.Drawing.Size(71, 20)
        Me.tbxtotal.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 456)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Small:"
        '
        'tbxsmall
        '
        Me.tbxsmall.Location = New System.Drawing.Point(237, 453)
        Me.tbxsmall.Name = "tbxsmall"
        Me.tbxsmall.Size = New System.Drawing.Size(70, 20)
        Me.tbxsmall.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 455)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Approved:"
        '
        'tbxapproved
        '
        Me.tbxapproved.Location = New System.Drawing.Point(427, 452)
        Me.tbxapproved.Name = "tbxapproved"
        Me.tbxapproved.Size = New System.Drawing.Size(73, 20)
        Me.tbxapproved.TabIndex = 18
        '
        'cbxdeletenonjpeg
        '
        Me.cbxdeletenonjpeg.AutoSize = True
        Me.cbxdeletenonjpeg.Location = New System.Drawing.Point(263, 22)
        Me.cbxdeletenonjpeg.Name = "cbxdeletenonjpeg"
        Me.cbxdeletenonjpeg.Size = New System.Drawing.Size(121, 17)
        Me.cbxdeletenonjpeg.TabIndex = 20
        Me.cbxdeletenonjpeg.Text = "Select non jpeg files"
        Me.cbxdeletenonjpeg.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(11, 126)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(489, 289)
        Me.CheckedListBox1.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxdeletenonjpeg)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbxMinSize)
        Me.GroupBox1.Controls.Add(Me.btngetdata)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 51)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selections"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(514, 24)
        Me.MenuStrip1.TabIndex = 23
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 484)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbxapproved)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbxsmall)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbxtotal)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.tbxfolder)
        Me.Controls.Add(Me.btngetfolder)
        Me.Controls.Add(Me.lblwith)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Thumbnail Remover"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btngetdata As System.Windows.Forms.Button
    Friend WithEvents lblwith As System.Windows.Forms.Label
    Friend WithEvents tbxfolder As System.Windows.Forms.TextBox
    Friend WithEvents btngetfolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents tbxMinSize As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbxtotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxsmall As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbxapproved As System.Windows.Forms.TextBox
    Friend WithEvents cbxdeletenonjpeg As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
