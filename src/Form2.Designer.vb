<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMAQty = New System.Windows.Forms.TextBox()
        Me.btnMAPrint = New System.Windows.Forms.Button()
        Me.txtMACountry = New System.Windows.Forms.TextBox()
        Me.txtMAPostCode = New System.Windows.Forms.TextBox()
        Me.txtMAState = New System.Windows.Forms.ComboBox()
        Me.txtMASuburb = New System.Windows.Forms.TextBox()
        Me.txtMAAdd3 = New System.Windows.Forms.TextBox()
        Me.txtMAAdd2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMAAdd1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSAQty = New System.Windows.Forms.TextBox()
        Me.btnSAPrint = New System.Windows.Forms.Button()
        Me.txtSACountry = New System.Windows.Forms.TextBox()
        Me.txtSApostcode = New System.Windows.Forms.TextBox()
        Me.txtSAstate = New System.Windows.Forms.ComboBox()
        Me.txtSAsuburb = New System.Windows.Forms.TextBox()
        Me.txtSAadd3 = New System.Windows.Forms.TextBox()
        Me.txtSAadd2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSAadd1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.txtAttention = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ttslGM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshGoldmineDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllFieldsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutThisProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClearFields = New System.Windows.Forms.Button()
        Me.chkCloseAfterPrint = New System.Windows.Forms.CheckBox()
        Me.btnUcase = New System.Windows.Forms.Button()
        Me.labelwritercmb = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 107)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(417, 223)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Wheat
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtMAQty)
        Me.TabPage1.Controls.Add(Me.btnMAPrint)
        Me.TabPage1.Controls.Add(Me.txtMACountry)
        Me.TabPage1.Controls.Add(Me.txtMAPostCode)
        Me.TabPage1.Controls.Add(Me.txtMAState)
        Me.TabPage1.Controls.Add(Me.txtMASuburb)
        Me.TabPage1.Controls.Add(Me.txtMAAdd3)
        Me.TabPage1.Controls.Add(Me.txtMAAdd2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtMAAdd1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(409, 197)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mailing Address"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(220, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Qty to Print"
        '
        'txtMAQty
        '
        Me.txtMAQty.Location = New System.Drawing.Point(288, 170)
        Me.txtMAQty.Name = "txtMAQty"
        Me.txtMAQty.Size = New System.Drawing.Size(34, 20)
        Me.txtMAQty.TabIndex = 9
        Me.txtMAQty.Text = "1"
        '
        'btnMAPrint
        '
        Me.btnMAPrint.Location = New System.Drawing.Point(328, 168)
        Me.btnMAPrint.Name = "btnMAPrint"
        Me.btnMAPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnMAPrint.TabIndex = 8
        Me.btnMAPrint.Text = "Print"
        Me.btnMAPrint.UseVisualStyleBackColor = True
        '
        'txtMACountry
        '
        Me.txtMACountry.Location = New System.Drawing.Point(58, 123)
        Me.txtMACountry.Name = "txtMACountry"
        Me.txtMACountry.Size = New System.Drawing.Size(303, 20)
        Me.txtMACountry.TabIndex = 7
        '
        'txtMAPostCode
        '
        Me.txtMAPostCode.Location = New System.Drawing.Point(290, 97)
        Me.txtMAPostCode.Name = "txtMAPostCode"
        Me.txtMAPostCode.Size = New System.Drawing.Size(71, 20)
        Me.txtMAPostCode.TabIndex = 6
        '
        'txtMAState
        '
        Me.txtMAState.FormattingEnabled = True
        Me.txtMAState.Location = New System.Drawing.Point(223, 96)
        Me.txtMAState.Name = "txtMAState"
        Me.txtMAState.Size = New System.Drawing.Size(61, 21)
        Me.txtMAState.TabIndex = 5
        '
        'txtMASuburb
        '
        Me.txtMASuburb.Location = New System.Drawing.Point(58, 96)
        Me.txtMASuburb.Name = "txtMASuburb"
        Me.txtMASuburb.Size = New System.Drawing.Size(159, 20)
        Me.txtMASuburb.TabIndex = 4
        '
        'txtMAAdd3
        '
        Me.txtMAAdd3.Location = New System.Drawing.Point(58, 70)
        Me.txtMAAdd3.Name = "txtMAAdd3"
        Me.txtMAAdd3.Size = New System.Drawing.Size(303, 20)
        Me.txtMAAdd3.TabIndex = 3
        '
        'txtMAAdd2
        '
        Me.txtMAAdd2.Location = New System.Drawing.Point(58, 44)
        Me.txtMAAdd2.Name = "txtMAAdd2"
        Me.txtMAAdd2.Size = New System.Drawing.Size(303, 20)
        Me.txtMAAdd2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Address"
        '
        'txtMAAdd1
        '
        Me.txtMAAdd1.Location = New System.Drawing.Point(58, 18)
        Me.txtMAAdd1.Name = "txtMAAdd1"
        Me.txtMAAdd1.Size = New System.Drawing.Size(303, 20)
        Me.txtMAAdd1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.PowderBlue
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtSAQty)
        Me.TabPage2.Controls.Add(Me.btnSAPrint)
        Me.TabPage2.Controls.Add(Me.txtSACountry)
        Me.TabPage2.Controls.Add(Me.txtSApostcode)
        Me.TabPage2.Controls.Add(Me.txtSAstate)
        Me.TabPage2.Controls.Add(Me.txtSAsuburb)
        Me.TabPage2.Controls.Add(Me.txtSAadd3)
        Me.TabPage2.Controls.Add(Me.txtSAadd2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtSAadd1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(409, 197)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Street Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Qty to Print"
        '
        'txtSAQty
        '
        Me.txtSAQty.Location = New System.Drawing.Point(288, 170)
        Me.txtSAQty.Name = "txtSAQty"
        Me.txtSAQty.Size = New System.Drawing.Size(34, 20)
        Me.txtSAQty.TabIndex = 17
        Me.txtSAQty.Text = "1"
        '
        'btnSAPrint
        '
        Me.btnSAPrint.Location = New System.Drawing.Point(328, 168)
        Me.btnSAPrint.Name = "btnSAPrint"
        Me.btnSAPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnSAPrint.TabIndex = 16
        Me.btnSAPrint.Text = "Print"
        Me.btnSAPrint.UseVisualStyleBackColor = True
        '
        'txtSACountry
        '
        Me.txtSACountry.Location = New System.Drawing.Point(57, 123)
        Me.txtSACountry.Name = "txtSACountry"
        Me.txtSACountry.Size = New System.Drawing.Size(303, 20)
        Me.txtSACountry.TabIndex = 15
        '
        'txtSApostcode
        '
        Me.txtSApostcode.Location = New System.Drawing.Point(289, 97)
        Me.txtSApostcode.Name = "txtSApostcode"
        Me.txtSApostcode.Size = New System.Drawing.Size(71, 20)
        Me.txtSApostcode.TabIndex = 14
        '
        'txtSAstate
        '
        Me.txtSAstate.FormattingEnabled = True
        Me.txtSAstate.Location = New System.Drawing.Point(222, 96)
        Me.txtSAstate.Name = "txtSAstate"
        Me.txtSAstate.Size = New System.Drawing.Size(61, 21)
        Me.txtSAstate.TabIndex = 13
        '
        'txtSAsuburb
        '
        Me.txtSAsuburb.Location = New System.Drawing.Point(57, 96)
        Me.txtSAsuburb.Name = "txtSAsuburb"
        Me.txtSAsuburb.Size = New System.Drawing.Size(159, 20)
        Me.txtSAsuburb.TabIndex = 12
        '
        'txtSAadd3
        '
        Me.txtSAadd3.Location = New System.Drawing.Point(57, 70)
        Me.txtSAadd3.Name = "txtSAadd3"
        Me.txtSAadd3.Size = New System.Drawing.Size(303, 20)
        Me.txtSAadd3.TabIndex = 11
        '
        'txtSAadd2
        '
        Me.txtSAadd2.Location = New System.Drawing.Point(57, 44)
        Me.txtSAadd2.Name = "txtSAadd2"
        Me.txtSAadd2.Size = New System.Drawing.Size(303, 20)
        Me.txtSAadd2.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Address"
        '
        'txtSAadd1
        '
        Me.txtSAadd1.Location = New System.Drawing.Point(57, 18)
        Me.txtSAadd1.Name = "txtSAadd1"
        Me.txtSAadd1.Size = New System.Drawing.Size(303, 20)
        Me.txtSAadd1.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Company"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Attention:"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(61, 59)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(359, 20)
        Me.txtCompany.TabIndex = 3
        '
        'txtAttention
        '
        Me.txtAttention.Location = New System.Drawing.Point(62, 81)
        Me.txtAttention.Name = "txtAttention"
        Me.txtAttention.Size = New System.Drawing.Size(358, 20)
        Me.txtAttention.TabIndex = 4
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(426, 129)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ttslGM, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 349)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(538, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ttslGM
        '
        Me.ttslGM.Name = "ttslGM"
        Me.ttslGM.Size = New System.Drawing.Size(81, 17)
        Me.ttslGM.Text = "Goldmine: OK"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(61, 17)
        Me.ToolStripStatusLabel2.Text = "Dymo: OK"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(538, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshGoldmineDataToolStripMenuItem, Me.ClearAllFieldsToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'RefreshGoldmineDataToolStripMenuItem
        '
        Me.RefreshGoldmineDataToolStripMenuItem.Name = "RefreshGoldmineDataToolStripMenuItem"
        Me.RefreshGoldmineDataToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.RefreshGoldmineDataToolStripMenuItem.Text = "&Refresh Goldmine Data"
        '
        'ClearAllFieldsToolStripMenuItem
        '
        Me.ClearAllFieldsToolStripMenuItem.Name = "ClearAllFieldsToolStripMenuItem"
        Me.ClearAllFieldsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ClearAllFieldsToolStripMenuItem.Text = "&Clear all fields"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(192, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutThisProgramToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutThisProgramToolStripMenuItem
        '
        Me.AboutThisProgramToolStripMenuItem.Name = "AboutThisProgramToolStripMenuItem"
        Me.AboutThisProgramToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AboutThisProgramToolStripMenuItem.Text = "&About this program..."
        '
        'btnClearFields
        '
        Me.btnClearFields.Location = New System.Drawing.Point(426, 158)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(75, 23)
        Me.btnClearFields.TabIndex = 8
        Me.btnClearFields.Text = "Clear Fields"
        Me.btnClearFields.UseVisualStyleBackColor = True
        '
        'chkCloseAfterPrint
        '
        Me.chkCloseAfterPrint.AutoSize = True
        Me.chkCloseAfterPrint.Checked = True
        Me.chkCloseAfterPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCloseAfterPrint.Location = New System.Drawing.Point(151, 354)
        Me.chkCloseAfterPrint.Name = "chkCloseAfterPrint"
        Me.chkCloseAfterPrint.Size = New System.Drawing.Size(105, 17)
        Me.chkCloseAfterPrint.TabIndex = 9
        Me.chkCloseAfterPrint.Text = "Close after print?"
        Me.chkCloseAfterPrint.UseVisualStyleBackColor = True
        '
        'btnUcase
        '
        Me.btnUcase.Location = New System.Drawing.Point(426, 187)
        Me.btnUcase.Name = "btnUcase"
        Me.btnUcase.Size = New System.Drawing.Size(75, 23)
        Me.btnUcase.TabIndex = 10
        Me.btnUcase.Text = "Upper Case"
        Me.btnUcase.UseVisualStyleBackColor = True
        '
        'labelwritercmb
        '
        Me.labelwritercmb.FormattingEnabled = True
        Me.labelwritercmb.Location = New System.Drawing.Point(62, 28)
        Me.labelwritercmb.Name = "labelwritercmb"
        Me.labelwritercmb.Size = New System.Drawing.Size(352, 21)
        Me.labelwritercmb.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Printer"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 371)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.labelwritercmb)
        Me.Controls.Add(Me.btnUcase)
        Me.Controls.Add(Me.chkCloseAfterPrint)
        Me.Controls.Add(Me.btnClearFields)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.txtAttention)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form2"
        Me.Text = "Goldmine Labeller v1.0.0"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMAAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMACountry As System.Windows.Forms.TextBox
    Friend WithEvents txtMAPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtMAState As System.Windows.Forms.ComboBox
    Friend WithEvents txtMASuburb As System.Windows.Forms.TextBox
    Friend WithEvents txtSACountry As System.Windows.Forms.TextBox
    Friend WithEvents txtSApostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtSAstate As System.Windows.Forms.ComboBox
    Friend WithEvents txtSAsuburb As System.Windows.Forms.TextBox
    Friend WithEvents txtSAadd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSAadd2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSAadd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtAttention As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ttslGM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutThisProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshGoldmineDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllFieldsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMAQty As System.Windows.Forms.TextBox
    Friend WithEvents btnMAPrint As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSAQty As System.Windows.Forms.TextBox
    Friend WithEvents btnSAPrint As System.Windows.Forms.Button
    Friend WithEvents btnClearFields As System.Windows.Forms.Button
    Friend WithEvents chkCloseAfterPrint As System.Windows.Forms.CheckBox
    Friend WithEvents btnUcase As System.Windows.Forms.Button
    Friend WithEvents labelwritercmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
