<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Salary_HRALandlord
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

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.lblQuestion = New System.Windows.Forms.Label()
    Me.optYes = New System.Windows.Forms.RadioButton()
    Me.optNo = New System.Windows.Forms.RadioButton()
    Me.lblPAN = New System.Windows.Forms.Label()
    Me.txtPAN = New System.Windows.Forms.TextBox()
    Me.lblName = New System.Windows.Forms.Label()
    Me.txtName = New System.Windows.Forms.TextBox()
    Me.cmdOK = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'lblQuestion
    '
    Me.lblQuestion.Location = New System.Drawing.Point(12, 12)
    Me.lblQuestion.Name = "lblQuestion"
    Me.lblQuestion.Size = New System.Drawing.Size(456, 30)
    Me.lblQuestion.Text = "Whether aggregate rent payment exceeds rupees one lakh during previous year"
    '
    'optYes
    '
    Me.optYes.Location = New System.Drawing.Point(16, 48)
    Me.optYes.Name = "optYes"
    Me.optYes.Size = New System.Drawing.Size(56, 20)
    Me.optYes.TabIndex = 0
    Me.optYes.Text = "Yes"
    '
    'optNo
    '
    Me.optNo.Location = New System.Drawing.Point(80, 48)
    Me.optNo.Name = "optNo"
    Me.optNo.Size = New System.Drawing.Size(56, 20)
    Me.optNo.TabIndex = 1
    Me.optNo.Text = "No"
    '
    'lblPAN
    '
    Me.lblPAN.AutoSize = True
    Me.lblPAN.Location = New System.Drawing.Point(12, 84)
    Me.lblPAN.Name = "lblPAN"
    Me.lblPAN.Text = "PAN of Landlord"
    '
    'txtPAN
    '
    Me.txtPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtPAN.Location = New System.Drawing.Point(140, 81)
    Me.txtPAN.MaxLength = 10
    Me.txtPAN.Name = "txtPAN"
    Me.txtPAN.Size = New System.Drawing.Size(120, 21)
    Me.txtPAN.TabIndex = 2
    '
    'lblName
    '
    Me.lblName.AutoSize = True
    Me.lblName.Location = New System.Drawing.Point(12, 112)
    Me.lblName.Name = "lblName"
    Me.lblName.Text = "Name of Landlord"
    '
    'txtName
    '
    Me.txtName.Location = New System.Drawing.Point(140, 109)
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(328, 21)
    Me.txtName.TabIndex = 3
    '
    'cmdOK
    '
    Me.cmdOK.Location = New System.Drawing.Point(320, 144)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(68, 23)
    Me.cmdOK.TabIndex = 4
    Me.cmdOK.Text = "&OK"
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(400, 144)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(68, 23)
    Me.cmdCancel.TabIndex = 5
    Me.cmdCancel.Text = "&Cancel"
    '
    'Frm_Salary_HRALandlord
    '
    Me.ClientSize = New System.Drawing.Size(480, 196)
    Me.ControlBox = False
    Me.Controls.Add(Me.lblQuestion)
    Me.Controls.Add(Me.optYes)
    Me.Controls.Add(Me.optNo)
    Me.Controls.Add(Me.lblPAN)
    Me.Controls.Add(Me.txtPAN)
    Me.Controls.Add(Me.lblName)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.cmdCancel)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Name = "Frm_Salary_HRALandlord"
    Me.Text = "Rent Payment"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents lblQuestion As System.Windows.Forms.Label
  Friend WithEvents optYes As System.Windows.Forms.RadioButton
  Friend WithEvents optNo As System.Windows.Forms.RadioButton
  Friend WithEvents lblPAN As System.Windows.Forms.Label
  Friend WithEvents txtPAN As System.Windows.Forms.TextBox
  Friend WithEvents lblName As System.Windows.Forms.Label
  Friend WithEvents txtName As System.Windows.Forms.TextBox
  Friend WithEvents cmdOK As System.Windows.Forms.Button
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
