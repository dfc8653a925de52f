<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpDisplayFrm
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
        splMain = New System.Windows.Forms.SplitContainer
        tabNav = New System.Windows.Forms.TabControl
        tabContents = New System.Windows.Forms.TabPage
        tvwContents = New System.Windows.Forms.TreeView
        tabKeywords = New System.Windows.Forms.TabPage
        lstIndex = New System.Windows.Forms.ListBox
        txtIndexFind = New System.Windows.Forms.TextBox
        tabSearch = New System.Windows.Forms.TabPage
        lstSearch = New System.Windows.Forms.ListBox
        btnSearch = New System.Windows.Forms.Button
        txtSearch = New System.Windows.Forms.TextBox
        pnlPage = New System.Windows.Forms.Panel
        picPage = New System.Windows.Forms.PictureBox
        pnlPageBar = New System.Windows.Forms.Panel
        lblPage = New System.Windows.Forms.Label
        btnOpenExternal = New System.Windows.Forms.Button
        btnNext = New System.Windows.Forms.Button
        btnPrevious = New System.Windows.Forms.Button
        lblTitle = New System.Windows.Forms.Label
        splMain.Panel1.SuspendLayout()
        splMain.Panel2.SuspendLayout()
        splMain.SuspendLayout()
        tabNav.SuspendLayout()
        tabContents.SuspendLayout()
        tabKeywords.SuspendLayout()
        tabSearch.SuspendLayout()
        pnlPage.SuspendLayout()
        CType(picPage, System.ComponentModel.ISupportInitialize).BeginInit()
        pnlPageBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'splMain
        '
        splMain.Dock = System.Windows.Forms.DockStyle.Fill
        splMain.Location = New System.Drawing.Point(0, 0)
        splMain.Name = "splMain"
        '
        'splMain.Panel1
        '
        splMain.Panel1.Controls.Add(tabNav)
        '
        'splMain.Panel2
        '
        splMain.Panel2.Controls.Add(pnlPage)
        splMain.Panel2.Controls.Add(pnlPageBar)
        splMain.Size = New System.Drawing.Size(1100, 800)
        splMain.SplitterDistance = 300
        splMain.TabIndex = 0
        '
        'tabNav
        '
        tabNav.Controls.Add(tabContents)
        tabNav.Controls.Add(tabKeywords)
        tabNav.Controls.Add(tabSearch)
        tabNav.Dock = System.Windows.Forms.DockStyle.Fill
        tabNav.Location = New System.Drawing.Point(0, 0)
        tabNav.Name = "tabNav"
        tabNav.SelectedIndex = 0
        tabNav.Size = New System.Drawing.Size(300, 800)
        tabNav.TabIndex = 0
        '
        'tabContents
        '
        tabContents.Controls.Add(tvwContents)
        tabContents.Location = New System.Drawing.Point(4, 26)
        tabContents.Name = "tabContents"
        tabContents.Size = New System.Drawing.Size(292, 770)
        tabContents.TabIndex = 0
        tabContents.Text = "Contents"
        '
        'tvwContents
        '
        tvwContents.Dock = System.Windows.Forms.DockStyle.Fill
        tvwContents.HideSelection = False
        tvwContents.Location = New System.Drawing.Point(0, 0)
        tvwContents.Name = "tvwContents"
        tvwContents.Size = New System.Drawing.Size(292, 770)
        tvwContents.TabIndex = 0
        '
        'tabKeywords
        '
        tabKeywords.Controls.Add(lstIndex)
        tabKeywords.Controls.Add(txtIndexFind)
        tabKeywords.Location = New System.Drawing.Point(4, 26)
        tabKeywords.Name = "tabKeywords"
        tabKeywords.Size = New System.Drawing.Size(292, 770)
        tabKeywords.TabIndex = 1
        tabKeywords.Text = "Index"
        '
        'lstIndex
        '
        lstIndex.Dock = System.Windows.Forms.DockStyle.Fill
        lstIndex.IntegralHeight = False
        lstIndex.Location = New System.Drawing.Point(0, 24)
        lstIndex.Name = "lstIndex"
        lstIndex.Size = New System.Drawing.Size(292, 746)
        lstIndex.TabIndex = 1
        '
        'txtIndexFind
        '
        txtIndexFind.Dock = System.Windows.Forms.DockStyle.Top
        txtIndexFind.Location = New System.Drawing.Point(0, 0)
        txtIndexFind.Name = "txtIndexFind"
        txtIndexFind.Size = New System.Drawing.Size(292, 24)
        txtIndexFind.TabIndex = 0
        '
        'tabSearch
        '
        tabSearch.Controls.Add(lstSearch)
        tabSearch.Controls.Add(btnSearch)
        tabSearch.Controls.Add(txtSearch)
        tabSearch.Location = New System.Drawing.Point(4, 26)
        tabSearch.Name = "tabSearch"
        tabSearch.Size = New System.Drawing.Size(292, 770)
        tabSearch.TabIndex = 2
        tabSearch.Text = "Search"
        '
        'lstSearch
        '
        lstSearch.Dock = System.Windows.Forms.DockStyle.Fill
        lstSearch.IntegralHeight = False
        lstSearch.Location = New System.Drawing.Point(0, 52)
        lstSearch.Name = "lstSearch"
        lstSearch.Size = New System.Drawing.Size(292, 718)
        lstSearch.TabIndex = 2
        '
        'btnSearch
        '
        btnSearch.Dock = System.Windows.Forms.DockStyle.Top
        btnSearch.Location = New System.Drawing.Point(0, 24)
        btnSearch.Name = "btnSearch"
        btnSearch.Size = New System.Drawing.Size(292, 28)
        btnSearch.TabIndex = 1
        btnSearch.Text = "Search"
        btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        txtSearch.Dock = System.Windows.Forms.DockStyle.Top
        txtSearch.Location = New System.Drawing.Point(0, 0)
        txtSearch.Name = "txtSearch"
        txtSearch.Size = New System.Drawing.Size(292, 24)
        txtSearch.TabIndex = 0
        '
        'pnlPage
        '
        pnlPage.AutoScroll = True
        pnlPage.BackColor = System.Drawing.Color.Gray
        pnlPage.Controls.Add(picPage)
        pnlPage.Dock = System.Windows.Forms.DockStyle.Fill
        pnlPage.Location = New System.Drawing.Point(0, 64)
        pnlPage.Name = "pnlPage"
        pnlPage.Size = New System.Drawing.Size(796, 736)
        pnlPage.TabIndex = 1
        '
        'picPage
        '
        picPage.BackColor = System.Drawing.Color.White
        picPage.Location = New System.Drawing.Point(0, 0)
        picPage.Name = "picPage"
        picPage.Size = New System.Drawing.Size(100, 100)
        picPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picPage.TabIndex = 0
        picPage.TabStop = False
        '
        'pnlPageBar
        '
        pnlPageBar.Controls.Add(lblPage)
        pnlPageBar.Controls.Add(btnOpenExternal)
        pnlPageBar.Controls.Add(btnNext)
        pnlPageBar.Controls.Add(btnPrevious)
        pnlPageBar.Controls.Add(lblTitle)
        pnlPageBar.Dock = System.Windows.Forms.DockStyle.Top
        pnlPageBar.Location = New System.Drawing.Point(0, 0)
        pnlPageBar.Name = "pnlPageBar"
        pnlPageBar.Size = New System.Drawing.Size(796, 64)
        pnlPageBar.TabIndex = 0
        '
        'lblPage
        '
        lblPage.Location = New System.Drawing.Point(250, 36)
        lblPage.Name = "lblPage"
        lblPage.Size = New System.Drawing.Size(200, 24)
        lblPage.TabIndex = 3
        lblPage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOpenExternal
        '
        btnOpenExternal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnOpenExternal.Location = New System.Drawing.Point(636, 34)
        btnOpenExternal.Name = "btnOpenExternal"
        btnOpenExternal.Size = New System.Drawing.Size(150, 28)
        btnOpenExternal.TabIndex = 4
        btnOpenExternal.Text = "Open PDF"
        btnOpenExternal.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        btnNext.Location = New System.Drawing.Point(126, 34)
        btnNext.Name = "btnNext"
        btnNext.Size = New System.Drawing.Size(116, 28)
        btnNext.TabIndex = 2
        btnNext.Text = "Next >"
        btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        btnPrevious.Location = New System.Drawing.Point(6, 34)
        btnPrevious.Name = "btnPrevious"
        btnPrevious.Size = New System.Drawing.Size(116, 28)
        btnPrevious.TabIndex = 1
        btnPrevious.Text = "< Previous"
        btnPrevious.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        lblTitle.Location = New System.Drawing.Point(6, 4)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New System.Drawing.Size(780, 26)
        lblTitle.TabIndex = 0
        lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpDisplayFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1100, 800)
        Me.Controls.Add(splMain)
        Me.Name = "HelpDisplayFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Help"
        splMain.Panel1.ResumeLayout(False)
        splMain.Panel2.ResumeLayout(False)
        splMain.ResumeLayout(False)
        tabNav.ResumeLayout(False)
        tabContents.ResumeLayout(False)
        tabKeywords.ResumeLayout(False)
        tabKeywords.PerformLayout()
        tabSearch.ResumeLayout(False)
        tabSearch.PerformLayout()
        pnlPage.ResumeLayout(False)
        pnlPage.PerformLayout()
        CType(picPage, System.ComponentModel.ISupportInitialize).EndInit()
        pnlPageBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tabNav As System.Windows.Forms.TabControl
    Friend WithEvents tabContents As System.Windows.Forms.TabPage
    Friend WithEvents tvwContents As System.Windows.Forms.TreeView
    Friend WithEvents tabKeywords As System.Windows.Forms.TabPage
    Friend WithEvents lstIndex As System.Windows.Forms.ListBox
    Friend WithEvents txtIndexFind As System.Windows.Forms.TextBox
    Friend WithEvents tabSearch As System.Windows.Forms.TabPage
    Friend WithEvents lstSearch As System.Windows.Forms.ListBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents pnlPage As System.Windows.Forms.Panel
    Friend WithEvents picPage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPageBar As System.Windows.Forms.Panel
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents btnOpenExternal As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
