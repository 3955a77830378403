<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCurrencyConverter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCurrencyConverter))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCache = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDonate = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.objStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.objProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.grpConvert = New System.Windows.Forms.GroupBox
        Me.butConvert = New System.Windows.Forms.Button
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.objResult = New System.Windows.Forms.TextBox
        Me.objTo = New System.Windows.Forms.ComboBox
        Me.objFrom = New System.Windows.Forms.ComboBox
        Me.objAmount = New System.Windows.Forms.TextBox
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lblDisclaimer = New System.Windows.Forms.Label
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.grpConvert.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.DonateToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(440, 24)
        Me.MenuStrip.TabIndex = 3
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCache, Me.ToolStripMenuItem1, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuCache
        '
        Me.mnuCache.Name = "mnuCache"
        Me.mnuCache.Size = New System.Drawing.Size(191, 22)
        Me.mnuCache.Text = "Cache Exchange Rates"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(188, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(191, 22)
        Me.mnuExit.Text = "Exit"
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDonate})
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.DonateToolStripMenuItem.Text = "Donate"
        '
        'mnuDonate
        '
        Me.mnuDonate.Name = "mnuDonate"
        Me.mnuDonate.Size = New System.Drawing.Size(112, 22)
        Me.mnuDonate.Text = "Donate"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(116, 22)
        Me.mnuSettings.Text = "Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuAbout.Text = "About"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.objStatus, Me.objProgress})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 235)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(440, 22)
        Me.StatusStrip.TabIndex = 10
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'objStatus
        '
        Me.objStatus.AutoSize = False
        Me.objStatus.Name = "objStatus"
        Me.objStatus.Size = New System.Drawing.Size(180, 17)
        Me.objStatus.Text = "Ready"
        Me.objStatus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'objProgress
        '
        Me.objProgress.AutoSize = False
        Me.objProgress.Name = "objProgress"
        Me.objProgress.Size = New System.Drawing.Size(240, 16)
        '
        'grpConvert
        '
        Me.grpConvert.Controls.Add(Me.butConvert)
        Me.grpConvert.Controls.Add(Me.lblResult)
        Me.grpConvert.Controls.Add(Me.lblTo)
        Me.grpConvert.Controls.Add(Me.lblFrom)
        Me.grpConvert.Controls.Add(Me.lblAmount)
        Me.grpConvert.Controls.Add(Me.objResult)
        Me.grpConvert.Controls.Add(Me.objTo)
        Me.grpConvert.Controls.Add(Me.objFrom)
        Me.grpConvert.Controls.Add(Me.objAmount)
        Me.grpConvert.Location = New System.Drawing.Point(0, 27)
        Me.grpConvert.Name = "grpConvert"
        Me.grpConvert.Size = New System.Drawing.Size(438, 162)
        Me.grpConvert.TabIndex = 11
        Me.grpConvert.TabStop = False
        '
        'butConvert
        '
        Me.butConvert.Location = New System.Drawing.Point(313, 125)
        Me.butConvert.Name = "butConvert"
        Me.butConvert.Size = New System.Drawing.Size(116, 27)
        Me.butConvert.TabIndex = 18
        Me.butConvert.Text = "Convert"
        Me.butConvert.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(8, 102)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(112, 13)
        Me.lblResult.TabIndex = 17
        Me.lblResult.Text = "Result"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(8, 75)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(112, 13)
        Me.lblTo.TabIndex = 16
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 48)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(112, 13)
        Me.lblFrom.TabIndex = 15
        Me.lblFrom.Text = "From"
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(8, 22)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(112, 13)
        Me.lblAmount.TabIndex = 14
        Me.lblAmount.Text = "Amount"
        '
        'objResult
        '
        Me.objResult.Location = New System.Drawing.Point(134, 102)
        Me.objResult.Name = "objResult"
        Me.objResult.Size = New System.Drawing.Size(295, 20)
        Me.objResult.TabIndex = 13
        Me.objResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'objTo
        '
        Me.objTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.objTo.FormattingEnabled = True
        Me.objTo.Location = New System.Drawing.Point(134, 72)
        Me.objTo.Name = "objTo"
        Me.objTo.Size = New System.Drawing.Size(295, 21)
        Me.objTo.TabIndex = 12
        '
        'objFrom
        '
        Me.objFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.objFrom.FormattingEnabled = True
        Me.objFrom.Location = New System.Drawing.Point(134, 45)
        Me.objFrom.Name = "objFrom"
        Me.objFrom.Size = New System.Drawing.Size(295, 21)
        Me.objFrom.TabIndex = 11
        '
        'objAmount
        '
        Me.objAmount.Location = New System.Drawing.Point(134, 19)
        Me.objAmount.Name = "objAmount"
        Me.objAmount.Size = New System.Drawing.Size(295, 20)
        Me.objAmount.TabIndex = 10
        Me.objAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Visible = True
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimer.Location = New System.Drawing.Point(8, 192)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.Size = New System.Drawing.Size(421, 35)
        Me.lblDisclaimer.TabIndex = 12
        Me.lblDisclaimer.Text = "Values are based on the current mid market rate. Please check with your broker or" & _
            " bank for up to the second exchange rates."
        Me.lblDisclaimer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCurrencyConverter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 257)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.Controls.Add(Me.grpConvert)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "frmCurrencyConverter"
        Me.Text = "Currency Converter"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.grpConvert.ResumeLayout(False)
        Me.grpConvert.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDonate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents objStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents objProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents grpConvert As System.Windows.Forms.GroupBox
    Friend WithEvents butConvert As System.Windows.Forms.Button
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents objResult As System.Windows.Forms.TextBox
    Friend WithEvents objTo As System.Windows.Forms.ComboBox
    Friend WithEvents objFrom As System.Windows.Forms.ComboBox
    Friend WithEvents objAmount As System.Windows.Forms.TextBox
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents lblDisclaimer As System.Windows.Forms.Label

End Class
