<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.objTo = New System.Windows.Forms.ComboBox()
        Me.objFrom = New System.Windows.Forms.ComboBox()
        Me.chkInternet = New System.Windows.Forms.CheckBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(20, 42)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(112, 13)
        Me.lblTo.TabIndex = 20
        Me.lblTo.Text = "Default To"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(20, 15)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(112, 13)
        Me.lblFrom.TabIndex = 19
        Me.lblFrom.Text = "Default From"
        '
        'objTo
        '
        Me.objTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.objTo.FormattingEnabled = True
        Me.objTo.Location = New System.Drawing.Point(146, 39)
        Me.objTo.Name = "objTo"
        Me.objTo.Size = New System.Drawing.Size(295, 21)
        Me.objTo.TabIndex = 18
        '
        'objFrom
        '
        Me.objFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.objFrom.FormattingEnabled = True
        Me.objFrom.Location = New System.Drawing.Point(146, 12)
        Me.objFrom.Name = "objFrom"
        Me.objFrom.Size = New System.Drawing.Size(295, 21)
        Me.objFrom.TabIndex = 17
        '
        'chkInternet
        '
        Me.chkInternet.AutoSize = True
        Me.chkInternet.Checked = True
        Me.chkInternet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInternet.Location = New System.Drawing.Point(23, 83)
        Me.chkInternet.Name = "chkInternet"
        Me.chkInternet.Size = New System.Drawing.Size(309, 17)
        Me.chkInternet.TabIndex = 21
        Me.chkInternet.Text = "Always try and pull the latest exchange rate from the internet"
        Me.chkInternet.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(343, 105)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(98, 23)
        Me.butOK.TabIndex = 22
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 138)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.chkInternet)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.objTo)
        Me.Controls.Add(Me.objFrom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Currency Converter Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents objTo As System.Windows.Forms.ComboBox
    Friend WithEvents objFrom As System.Windows.Forms.ComboBox
    Friend WithEvents chkInternet As System.Windows.Forms.CheckBox
    Friend WithEvents butOK As System.Windows.Forms.Button
End Class
