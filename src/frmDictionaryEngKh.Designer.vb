<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionaryEngKh
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDictionaryEngKh))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtWord = New System.Windows.Forms.TextBox()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.picVoice = New System.Windows.Forms.PictureBox()
        Me.picSearch = New System.Windows.Forms.PictureBox()
        Me.picTopBar = New System.Windows.Forms.PictureBox()
        Me.picFavorite = New System.Windows.Forms.PictureBox()
        Me.picMenu = New System.Windows.Forms.PictureBox()
        Me.chkParentWord = New System.Windows.Forms.CheckBox()
        Me.popupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.popupMenuAboutUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.popupMenuAbbr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.popupMenuWordRecent = New System.Windows.Forms.ToolStripMenuItem()
        Me.popupMenuWordFavorite = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.wbShowWord = New System.Windows.Forms.WebBrowser()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dgvWord = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.picPrevious = New System.Windows.Forms.PictureBox()
        Me.llbNextWord = New System.Windows.Forms.LinkLabel()
        Me.llbPreviousWord = New System.Windows.Forms.LinkLabel()
        Me.tTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMail = New System.Windows.Forms.LinkLabel()
        Me.panTop.SuspendLayout()
        CType(Me.picVoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTopBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupMenu.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtWord
        '
        Me.txtWord.Font = New System.Drawing.Font("Khmer Kep", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWord.Location = New System.Drawing.Point(1, 4)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(317, 34)
        Me.txtWord.TabIndex = 0
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.panTop.Controls.Add(Me.picVoice)
        Me.panTop.Controls.Add(Me.picSearch)
        Me.panTop.Controls.Add(Me.picTopBar)
        Me.panTop.Controls.Add(Me.picFavorite)
        Me.panTop.Controls.Add(Me.picMenu)
        Me.panTop.Controls.Add(Me.txtWord)
        Me.panTop.Controls.Add(Me.chkParentWord)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(845, 47)
        Me.panTop.TabIndex = 15
        '
        'picVoice
        '
        Me.picVoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVoice.Image = CType(resources.GetObject("picVoice.Image"), System.Drawing.Image)
        Me.picVoice.Location = New System.Drawing.Point(322, 5)
        Me.picVoice.Name = "picVoice"
        Me.picVoice.Size = New System.Drawing.Size(32, 32)
        Me.picVoice.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVoice.TabIndex = 12
        Me.picVoice.TabStop = False
        Me.picVoice.Tag = "0"
        Me.tTip.SetToolTip(Me.picVoice, "Sound")
        '
        'picSearch
        '
        Me.picSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), System.Drawing.Image)
        Me.picSearch.Location = New System.Drawing.Point(772, 4)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(32, 32)
        Me.picSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearch.TabIndex = 10
        Me.picSearch.TabStop = False
        Me.picSearch.Tag = "0"
        Me.tTip.SetToolTip(Me.picSearch, "Search Khmer Word")
        '
        'picTopBar
        '
        Me.picTopBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picTopBar.Image = CType(resources.GetObject("picTopBar.Image"), System.Drawing.Image)
        Me.picTopBar.Location = New System.Drawing.Point(0, 39)
        Me.picTopBar.Name = "picTopBar"
        Me.picTopBar.Size = New System.Drawing.Size(845, 8)
        Me.picTopBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTopBar.TabIndex = 9
        Me.picTopBar.TabStop = False
        '
        'picFavorite
        '
        Me.picFavorite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFavorite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFavorite.Image = CType(resources.GetObject("picFavorite.Image"), System.Drawing.Image)
        Me.picFavorite.Location = New System.Drawing.Point(734, 4)
        Me.picFavorite.Name = "picFavorite"
        Me.picFavorite.Size = New System.Drawing.Size(32, 32)
        Me.picFavorite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFavorite.TabIndex = 8
        Me.picFavorite.TabStop = False
        Me.picFavorite.Tag = "0"
        Me.tTip.SetToolTip(Me.picFavorite, "Favorite Word")
        Me.picFavorite.Visible = False
        '
        'picMenu
        '
        Me.picMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu.Image = CType(resources.GetObject("picMenu.Image"), System.Drawing.Image)
        Me.picMenu.Location = New System.Drawing.Point(810, 4)
        Me.picMenu.Name = "picMenu"
        Me.picMenu.Size = New System.Drawing.Size(32, 32)
        Me.picMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMenu.TabIndex = 7
        Me.picMenu.TabStop = False
        Me.tTip.SetToolTip(Me.picMenu, "Menu")
        '
        'chkParentWord
        '
        Me.chkParentWord.AutoSize = True
        Me.chkParentWord.Location = New System.Drawing.Point(220, 12)
        Me.chkParentWord.Name = "chkParentWord"
        Me.chkParentWord.Size = New System.Drawing.Size(110, 17)
        Me.chkParentWord.TabIndex = 4
        Me.chkParentWord.Text = "Parent Word Only"
        Me.chkParentWord.UseVisualStyleBackColor = True
        Me.chkParentWord.Visible = False
        '
        'popupMenu
        '
        Me.popupMenu.Font = New System.Drawing.Font("Khmer Kep", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.popupMenuAboutUs, Me.popupMenuAbbr, Me.ToolStripMenuItem1, Me.popupMenuWordRecent, Me.popupMenuWordFavorite})
        Me.popupMenu.Name = "popupMenu"
        Me.popupMenu.Size = New System.Drawing.Size(167, 138)
        '
        'popupMenuAboutUs
        '
        Me.popupMenuAboutUs.Image = CType(resources.GetObject("popupMenuAboutUs.Image"), System.Drawing.Image)
        Me.popupMenuAboutUs.Name = "popupMenuAboutUs"
        Me.popupMenuAboutUs.Size = New System.Drawing.Size(166, 32)
        Me.popupMenuAboutUs.Text = "អំពីកម្មវិធី"
        '
        'popupMenuAbbr
        '
        Me.popupMenuAbbr.Image = CType(resources.GetObject("popupMenuAbbr.Image"), System.Drawing.Image)
        Me.popupMenuAbbr.Name = "popupMenuAbbr"
        Me.popupMenuAbbr.Size = New System.Drawing.Size(166, 32)
        Me.popupMenuAbbr.Text = "ពាក្យកាត់"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(163, 6)
        '
        'popupMenuWordRecent
        '
        Me.popupMenuWordRecent.Image = CType(resources.GetObject("popupMenuWordRecent.Image"), System.Drawing.Image)
        Me.popupMenuWordRecent.Name = "popupMenuWordRecent"
        Me.popupMenuWordRecent.Size = New System.Drawing.Size(166, 32)
        Me.popupMenuWordRecent.Text = "ពាក្យទើបស្វែងរក"
        '
        'popupMenuWordFavorite
        '
        Me.popupMenuWordFavorite.Image = CType(resources.GetObject("popupMenuWordFavorite.Image"), System.Drawing.Image)
        Me.popupMenuWordFavorite.Name = "popupMenuWordFavorite"
        Me.popupMenuWordFavorite.Size = New System.Drawing.Size(166, 32)
        Me.popupMenuWordFavorite.Text = "កំណត់ចំណាំ"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel1)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Controls.Add(Me.Panel4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 47)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(845, 525)
        Me.Panel6.TabIndex = 18
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.wbShowWord)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(319, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(526, 488)
        Me.Panel1.TabIndex = 19
        '
        'wbShowWord
        '
        Me.wbShowWord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbShowWord.Location = New System.Drawing.Point(0, 0)
        Me.wbShowWord.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbShowWord.Name = "wbShowWord"
        Me.wbShowWord.Size = New System.Drawing.Size(526, 488)
        Me.wbShowWord.TabIndex = 12
        Me.wbShowWord.WebBrowserShortcutsEnabled = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.dgvWord)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(319, 488)
        Me.Panel5.TabIndex = 18
        '
        'dgvWord
        '
        Me.dgvWord.AllowUserToAddRows = False
        Me.dgvWord.AllowUserToDeleteRows = False
        Me.dgvWord.AllowUserToResizeColumns = False
        Me.dgvWord.AllowUserToResizeRows = False
        Me.dgvWord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvWord.BackgroundColor = System.Drawing.Color.White
        Me.dgvWord.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvWord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Khmer Kep", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvWord.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvWord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvWord.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvWord.GridColor = System.Drawing.Color.White
        Me.dgvWord.Location = New System.Drawing.Point(0, 0)
        Me.dgvWord.MultiSelect = False
        Me.dgvWord.Name = "dgvWord"
        Me.dgvWord.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvWord.Size = New System.Drawing.Size(319, 488)
        Me.dgvWord.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblMail)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.picNext)
        Me.Panel4.Controls.Add(Me.picPrevious)
        Me.Panel4.Controls.Add(Me.llbNextWord)
        Me.Panel4.Controls.Add(Me.llbPreviousWord)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 488)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(845, 37)
        Me.Panel4.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(845, 5)
        Me.Label1.TabIndex = 4
        '
        'picNext
        '
        Me.picNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNext.Image = CType(resources.GetObject("picNext.Image"), System.Drawing.Image)
        Me.picNext.Location = New System.Drawing.Point(821, 7)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(21, 28)
        Me.picNext.TabIndex = 3
        Me.picNext.TabStop = False
        Me.picNext.Visible = False
        '
        'picPrevious
        '
        Me.picPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrevious.Image = CType(resources.GetObject("picPrevious.Image"), System.Drawing.Image)
        Me.picPrevious.Location = New System.Drawing.Point(318, 7)
        Me.picPrevious.Name = "picPrevious"
        Me.picPrevious.Size = New System.Drawing.Size(21, 28)
        Me.picPrevious.TabIndex = 2
        Me.picPrevious.TabStop = False
        Me.picPrevious.Visible = False
        '
        'llbNextWord
        '
        Me.llbNextWord.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llbNextWord.Font = New System.Drawing.Font("Khmer Kep", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbNextWord.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llbNextWord.LinkColor = System.Drawing.Color.White
        Me.llbNextWord.Location = New System.Drawing.Point(594, 7)
        Me.llbNextWord.Name = "llbNextWord"
        Me.llbNextWord.Size = New System.Drawing.Size(226, 22)
        Me.llbNextWord.TabIndex = 1
        Me.llbNextWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'llbPreviousWord
        '
        Me.llbPreviousWord.Font = New System.Drawing.Font("Khmer Kep", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbPreviousWord.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llbPreviousWord.LinkColor = System.Drawing.Color.White
        Me.llbPreviousWord.Location = New System.Drawing.Point(343, 7)
        Me.llbPreviousWord.Name = "llbPreviousWord"
        Me.llbPreviousWord.Size = New System.Drawing.Size(213, 22)
        Me.llbPreviousWord.TabIndex = 0
        Me.llbPreviousWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Feedback:"
        '
        'lblMail
        '
        Me.lblMail.AutoSize = True
        Me.lblMail.Location = New System.Drawing.Point(59, 12)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(103, 13)
        Me.lblMail.TabIndex = 6
        Me.lblMail.TabStop = True
        Me.lblMail.Text = "feedback@app.example"
        '
        'frmDictionaryEngKh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 572)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.panTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDictionaryEngKh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dictionary of Economic and Social Terminology"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.picVoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTopBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupMenu.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.dgvWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkParentWord As System.Windows.Forms.CheckBox
    Friend WithEvents popupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popupMenuAboutUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popupMenuAbbr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents popupMenuWordRecent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents wbShowWord As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents dgvWord As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents llbNextWord As System.Windows.Forms.LinkLabel
    Friend WithEvents llbPreviousWord As System.Windows.Forms.LinkLabel
    Friend WithEvents popupMenuWordFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picMenu As System.Windows.Forms.PictureBox
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents picPrevious As System.Windows.Forms.PictureBox
    Friend WithEvents picFavorite As System.Windows.Forms.PictureBox
    Friend WithEvents picTopBar As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picSearch As System.Windows.Forms.PictureBox
    Friend WithEvents tTip As System.Windows.Forms.ToolTip
    Friend WithEvents picVoice As System.Windows.Forms.PictureBox
    Friend WithEvents lblMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
