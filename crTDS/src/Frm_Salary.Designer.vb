<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Salary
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Salary))
    Me.pnlTop = New System.Windows.Forms.Panel()
    Me.lblSalarySNo = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.pnlBottom = New System.Windows.Forms.Panel()
    Me.cmdOK = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.pnlMain = New System.Windows.Forms.Panel()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.pnlSD = New System.Windows.Forms.Panel()
    Me.lblTotalTDS = New System.Windows.Forms.Label()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.txtPrevTDS = New System.Windows.Forms.TextBox()
    Me.lblPrevTDSCap = New System.Windows.Forms.Label()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.txtCurTDS = New System.Windows.Forms.TextBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.txtPrevTaxableIncome = New System.Windows.Forms.TextBox()
    Me.lblPrevTaxableIncomeCap = New System.Windows.Forms.Label()
    Me.txtCurTaxableIncome = New System.Windows.Forms.TextBox()
    Me.Label24 = New System.Windows.Forms.Label()
    Me.txtReliefSec89 = New System.Windows.Forms.TextBox()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.lblNetTaxPayable = New System.Windows.Forms.Label()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.lblTDSDifference = New System.Windows.Forms.Label()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.lblTotalTax = New System.Windows.Forms.Label()
    Me.grp13 = New System.Windows.Forms.GroupBox()
    Me.txtEducationCess = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.txtSurcharge = New System.Windows.Forms.TextBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.txtIncomeTax = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.lblTotalTaxableIncome = New System.Windows.Forms.Label()
    Me.lblChapter6A = New System.Windows.Forms.Label()
    Me.grp10 = New System.Windows.Forms.GroupBox()
    Me.lblSec80CCF = New System.Windows.Forms.Label()
    Me.txtSec80CCF = New System.Windows.Forms.TextBox()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtSec80CCE = New System.Windows.Forms.TextBox()
    Me.txtSecOther = New System.Windows.Forms.TextBox()
    Me.lblTotalGrossIncome = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.txtTotalOtherIncome = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblIncomeChargeable = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.grp6 = New System.Windows.Forms.GroupBox()
    Me.txtSection16_3 = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.txtSection16_2 = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.lblSection16 = New System.Windows.Forms.Label()
    Me.txtTotalSalary = New System.Windows.Forms.TextBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.mskFromDate = New System.Windows.Forms.MaskedTextBox()
    Me.mskToDate = New System.Windows.Forms.MaskedTextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.grpDeducteeDetails = New System.Windows.Forms.GroupBox()
    Me.lblPAN = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.lblCategory = New System.Windows.Forms.Label()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.cmbEmployee = New System.Windows.Forms.ComboBox()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.lnkHRALandlord = New System.Windows.Forms.LinkLabel()
    Me.lnkHPInterest = New System.Windows.Forms.LinkLabel()
    Me.pnlTop.SuspendLayout()
    Me.pnlBottom.SuspendLayout()
    Me.pnlMain.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.pnlSD.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.grp13.SuspendLayout()
    Me.grp10.SuspendLayout()
    Me.grp6.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.grpDeducteeDetails.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlTop
    '
    Me.pnlTop.BackColor = System.Drawing.Color.White
    Me.pnlTop.Controls.Add(Me.lblSalarySNo)
    Me.pnlTop.Controls.Add(Me.Label5)
    Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlTop.Location = New System.Drawing.Point(0, 0)
    Me.pnlTop.Name = "pnlTop"
    Me.pnlTop.Size = New System.Drawing.Size(847, 30)
    Me.pnlTop.TabIndex = 0
    '
    'lblSalarySNo
    '
    Me.lblSalarySNo.AutoSize = True
    Me.lblSalarySNo.ForeColor = System.Drawing.Color.RoyalBlue
    Me.lblSalarySNo.Location = New System.Drawing.Point(130, 8)
    Me.lblSalarySNo.Name = "lblSalarySNo"
    Me.lblSalarySNo.Size = New System.Drawing.Size(66, 13)
    Me.lblSalarySNo.TabIndex = 12
    Me.lblSalarySNo.Text = "lblSalarySNo"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
    Me.Label5.Location = New System.Drawing.Point(13, 8)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(96, 13)
    Me.Label5.TabIndex = 11
    Me.Label5.Text = "Salary Sr. No."
    '
    'pnlBottom
    '
    Me.pnlBottom.BackColor = System.Drawing.Color.White
    Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlBottom.Controls.Add(Me.cmdOK)
    Me.pnlBottom.Controls.Add(Me.cmdCancel)
    Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlBottom.Location = New System.Drawing.Point(0, 689)
    Me.pnlBottom.Name = "pnlBottom"
    Me.pnlBottom.Size = New System.Drawing.Size(847, 37)
    Me.pnlBottom.TabIndex = 2
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOK.BackgroundImage = CType(resources.GetObject("cmdOK.BackgroundImage"), System.Drawing.Image)
    Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdOK.ImageIndex = 1
    Me.cmdOK.Location = New System.Drawing.Point(544, 8)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(48, 23)
    Me.cmdOK.TabIndex = 0
    Me.cmdOK.Text = "&OK"
    Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdOK.UseVisualStyleBackColor = False
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel.BackgroundImage = CType(resources.GetObject("cmdCancel.BackgroundImage"), System.Drawing.Image)
    Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCancel.ImageIndex = 0
    Me.cmdCancel.Location = New System.Drawing.Point(600, 8)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(68, 23)
    Me.cmdCancel.TabIndex = 1
    Me.cmdCancel.Text = "&Cancel"
    Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdCancel.UseVisualStyleBackColor = False
    '
    'pnlMain
    '
    Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.pnlMain.Controls.Add(Me.GroupBox2)
    Me.pnlMain.Controls.Add(Me.GroupBox1)
    Me.pnlMain.Controls.Add(Me.grpDeducteeDetails)
    Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlMain.Location = New System.Drawing.Point(0, 30)
    Me.pnlMain.Name = "pnlMain"
    Me.pnlMain.Size = New System.Drawing.Size(847, 659)
    Me.pnlMain.TabIndex = 1
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.pnlSD)
    Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox2.ForeColor = System.Drawing.Color.MediumBlue
    Me.GroupBox2.Location = New System.Drawing.Point(0, 107)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(843, 548)
    Me.GroupBox2.TabIndex = 2
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Salary Details"
    '
    'pnlSD
    '
    Me.pnlSD.AutoScroll = True
    Me.pnlSD.Controls.Add(Me.lnkHPInterest)
    Me.pnlSD.Controls.Add(Me.lnkHRALandlord)
    Me.pnlSD.Controls.Add(Me.lblTotalTDS)
    Me.pnlSD.Controls.Add(Me.GroupBox4)
    Me.pnlSD.Controls.Add(Me.GroupBox3)
    Me.pnlSD.Controls.Add(Me.txtReliefSec89)
    Me.pnlSD.Controls.Add(Me.Label23)
    Me.pnlSD.Controls.Add(Me.lblNetTaxPayable)
    Me.pnlSD.Controls.Add(Me.Label15)
    Me.pnlSD.Controls.Add(Me.lblTDSDifference)
    Me.pnlSD.Controls.Add(Me.Label25)
    Me.pnlSD.Controls.Add(Me.lblTotalTax)
    Me.pnlSD.Controls.Add(Me.grp13)
    Me.pnlSD.Controls.Add(Me.lblTotalTaxableIncome)
    Me.pnlSD.Controls.Add(Me.lblChapter6A)
    Me.pnlSD.Controls.Add(Me.grp10)
    Me.pnlSD.Controls.Add(Me.lblTotalGrossIncome)
    Me.pnlSD.Controls.Add(Me.Label17)
    Me.pnlSD.Controls.Add(Me.txtTotalOtherIncome)
    Me.pnlSD.Controls.Add(Me.Label1)
    Me.pnlSD.Controls.Add(Me.lblIncomeChargeable)
    Me.pnlSD.Controls.Add(Me.Label13)
    Me.pnlSD.Controls.Add(Me.grp6)
    Me.pnlSD.Controls.Add(Me.lblSection16)
    Me.pnlSD.Controls.Add(Me.txtTotalSalary)
    Me.pnlSD.Controls.Add(Me.Label10)
    Me.pnlSD.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlSD.Location = New System.Drawing.Point(3, 17)
    Me.pnlSD.Name = "pnlSD"
    Me.pnlSD.Size = New System.Drawing.Size(837, 528)
    Me.pnlSD.TabIndex = 0
    '
    'lblTotalTDS
    '
    Me.lblTotalTDS.BackColor = System.Drawing.Color.Gainsboro
    Me.lblTotalTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTotalTDS.Location = New System.Drawing.Point(544, 537)
    Me.lblTotalTDS.Name = "lblTotalTDS"
    Me.lblTotalTDS.Size = New System.Drawing.Size(108, 21)
    Me.lblTotalTDS.TabIndex = 105
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.txtPrevTDS)
    Me.GroupBox4.Controls.Add(Me.lblPrevTDSCap)
    Me.GroupBox4.Controls.Add(Me.Label27)
    Me.GroupBox4.Controls.Add(Me.txtCurTDS)
    Me.GroupBox4.Location = New System.Drawing.Point(12, 499)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(526, 73)
    Me.GroupBox4.TabIndex = 7
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "11. Total Amount of TDS for the whole year"
    '
    'txtPrevTDS
    '
    Me.txtPrevTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtPrevTDS.ForeColor = System.Drawing.Color.Black
    Me.txtPrevTDS.Location = New System.Drawing.Point(386, 45)
    Me.txtPrevTDS.MaxLength = 15
    Me.txtPrevTDS.Name = "txtPrevTDS"
    Me.txtPrevTDS.Size = New System.Drawing.Size(108, 21)
    Me.txtPrevTDS.TabIndex = 1
    '
    'lblPrevTDSCap
    '
    Me.lblPrevTDSCap.AutoSize = True
    Me.lblPrevTDSCap.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPrevTDSCap.ForeColor = System.Drawing.Color.Black
    Me.lblPrevTDSCap.Location = New System.Drawing.Point(24, 46)
    Me.lblPrevTDSCap.Name = "lblPrevTDSCap"
    Me.lblPrevTDSCap.Size = New System.Drawing.Size(156, 13)
    Me.lblPrevTDSCap.TabIndex = 23
    Me.lblPrevTDSCap.Text = "(ii) For Previous Employer"
    Me.lblPrevTDSCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label27
    '
    Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.ForeColor = System.Drawing.Color.Black
    Me.Label27.Location = New System.Drawing.Point(24, 14)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(210, 24)
    Me.Label27.TabIndex = 22
    Me.Label27.Text = "(i) For Current Employer"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtCurTDS
    '
    Me.txtCurTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtCurTDS.ForeColor = System.Drawing.Color.Black
    Me.txtCurTDS.Location = New System.Drawing.Point(386, 17)
    Me.txtCurTDS.MaxLength = 15
    Me.txtCurTDS.Name = "txtCurTDS"
    Me.txtCurTDS.Size = New System.Drawing.Size(108, 21)
    Me.txtCurTDS.TabIndex = 0
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.txtPrevTaxableIncome)
    Me.GroupBox3.Controls.Add(Me.lblPrevTaxableIncomeCap)
    Me.GroupBox3.Controls.Add(Me.txtCurTaxableIncome)
    Me.GroupBox3.Controls.Add(Me.Label24)
    Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox3.ForeColor = System.Drawing.Color.Black
    Me.GroupBox3.Location = New System.Drawing.Point(5, 285)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(533, 65)
    Me.GroupBox3.TabIndex = 4
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "7. Total taxable Income"
    '
    'txtPrevTaxableIncome
    '
    Me.txtPrevTaxableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtPrevTaxableIncome.ForeColor = System.Drawing.Color.Black
    Me.txtPrevTaxableIncome.Location = New System.Drawing.Point(393, 36)
    Me.txtPrevTaxableIncome.MaxLength = 15
    Me.txtPrevTaxableIncome.Name = "txtPrevTaxableIncome"
    Me.txtPrevTaxableIncome.Size = New System.Drawing.Size(108, 21)
    Me.txtPrevTaxableIncome.TabIndex = 1
    '
    'lblPrevTaxableIncomeCap
    '
    Me.lblPrevTaxableIncomeCap.AutoSize = True
    Me.lblPrevTaxableIncomeCap.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPrevTaxableIncomeCap.ForeColor = System.Drawing.Color.Black
    Me.lblPrevTaxableIncomeCap.Location = New System.Drawing.Point(11, 44)
    Me.lblPrevTaxableIncomeCap.Name = "lblPrevTaxableIncomeCap"
    Me.lblPrevTaxableIncomeCap.Size = New System.Drawing.Size(249, 13)
    Me.lblPrevTaxableIncomeCap.TabIndex = 16
    Me.lblPrevTaxableIncomeCap.Text = "(ii) Taxable Income for Previous Employer"
    Me.lblPrevTaxableIncomeCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtCurTaxableIncome
    '
    Me.txtCurTaxableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtCurTaxableIncome.ForeColor = System.Drawing.Color.Black
    Me.txtCurTaxableIncome.Location = New System.Drawing.Point(393, 12)
    Me.txtCurTaxableIncome.MaxLength = 15
    Me.txtCurTaxableIncome.Name = "txtCurTaxableIncome"
    Me.txtCurTaxableIncome.Size = New System.Drawing.Size(108, 21)
    Me.txtCurTaxableIncome.TabIndex = 0
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label24.ForeColor = System.Drawing.Color.Black
    Me.Label24.Location = New System.Drawing.Point(11, 20)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(274, 13)
    Me.Label24.TabIndex = 14
    Me.Label24.Text = "(i) Taxable Income for Current Employer (5-6)"
    Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtReliefSec89
    '
    Me.txtReliefSec89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtReliefSec89.ForeColor = System.Drawing.Color.Black
    Me.txtReliefSec89.Location = New System.Drawing.Point(544, 450)
    Me.txtReliefSec89.MaxLength = 15
    Me.txtReliefSec89.Name = "txtReliefSec89"
    Me.txtReliefSec89.Size = New System.Drawing.Size(108, 21)
    Me.txtReliefSec89.TabIndex = 6
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.Color.Black
    Me.Label23.Location = New System.Drawing.Point(8, 452)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(621, 13)
    Me.Label23.TabIndex = 91
    Me.Label23.Text = "9. Income Tax Relief Under Section 89 when salary etc paid in arrear or in advance.................................."
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblNetTaxPayable
    '
    Me.lblNetTaxPayable.BackColor = System.Drawing.Color.Gainsboro
    Me.lblNetTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblNetTaxPayable.Location = New System.Drawing.Point(544, 476)
    Me.lblNetTaxPayable.Name = "lblNetTaxPayable"
    Me.lblNetTaxPayable.Size = New System.Drawing.Size(108, 21)
    Me.lblNetTaxPayable.TabIndex = 95
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.Crimson
    Me.Label15.Location = New System.Drawing.Point(8, 476)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(574, 13)
    Me.Label15.TabIndex = 94
    Me.Label15.Text = "10. Net Tax Payable (8-9)........................................................................................................."
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTDSDifference
    '
    Me.lblTDSDifference.BackColor = System.Drawing.Color.Gainsboro
    Me.lblTDSDifference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTDSDifference.ForeColor = System.Drawing.Color.Black
    Me.lblTDSDifference.Location = New System.Drawing.Point(546, 572)
    Me.lblTDSDifference.Name = "lblTDSDifference"
    Me.lblTDSDifference.Size = New System.Drawing.Size(108, 21)
    Me.lblTDSDifference.TabIndex = 93
    '
    'Label25
    '
    Me.Label25.AutoSize = True
    Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.ForeColor = System.Drawing.Color.Crimson
    Me.Label25.Location = New System.Drawing.Point(8, 575)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(560, 13)
    Me.Label25.TabIndex = 92
    Me.Label25.Text = "12. Shortfall in tax deduction(+)/Excess tax Deduction(-) (10-11)............................................."
    Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTotalTax
    '
    Me.lblTotalTax.BackColor = System.Drawing.Color.Gainsboro
    Me.lblTotalTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTotalTax.ForeColor = System.Drawing.Color.Black
    Me.lblTotalTax.Location = New System.Drawing.Point(544, 420)
    Me.lblTotalTax.Name = "lblTotalTax"
    Me.lblTotalTax.Size = New System.Drawing.Size(108, 21)
    Me.lblTotalTax.TabIndex = 88
    '
    'grp13
    '
    Me.grp13.Controls.Add(Me.txtEducationCess)
    Me.grp13.Controls.Add(Me.Label12)
    Me.grp13.Controls.Add(Me.txtSurcharge)
    Me.grp13.Controls.Add(Me.Label11)
    Me.grp13.Controls.Add(Me.txtIncomeTax)
    Me.grp13.Controls.Add(Me.Label14)
    Me.grp13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grp13.ForeColor = System.Drawing.Color.Black
    Me.grp13.Location = New System.Drawing.Point(5, 348)
    Me.grp13.Name = "grp13"
    Me.grp13.Size = New System.Drawing.Size(533, 93)
    Me.grp13.TabIndex = 5
    Me.grp13.TabStop = False
    Me.grp13.Text = "8. Total Tax"
    '
    'txtEducationCess
    '
    Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtEducationCess.ForeColor = System.Drawing.Color.Black
    Me.txtEducationCess.Location = New System.Drawing.Point(393, 61)
    Me.txtEducationCess.MaxLength = 15
    Me.txtEducationCess.Name = "txtEducationCess"
    Me.txtEducationCess.Size = New System.Drawing.Size(108, 21)
    Me.txtEducationCess.TabIndex = 2
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Black
    Me.Label12.Location = New System.Drawing.Point(11, 72)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(117, 13)
    Me.Label12.TabIndex = 18
    Me.Label12.Text = "(iii) Education Cess"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtSurcharge
    '
    Me.txtSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSurcharge.ForeColor = System.Drawing.Color.Black
    Me.txtSurcharge.Location = New System.Drawing.Point(393, 36)
    Me.txtSurcharge.MaxLength = 15
    Me.txtSurcharge.Name = "txtSurcharge"
    Me.txtSurcharge.Size = New System.Drawing.Size(108, 21)
    Me.txtSurcharge.TabIndex = 1
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Black
    Me.Label11.Location = New System.Drawing.Point(11, 44)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(86, 13)
    Me.Label11.TabIndex = 16
    Me.Label11.Text = "(ii) Surcharge"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtIncomeTax
    '
    Me.txtIncomeTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtIncomeTax.ForeColor = System.Drawing.Color.Black
    Me.txtIncomeTax.Location = New System.Drawing.Point(393, 12)
    Me.txtIncomeTax.MaxLength = 15
    Me.txtIncomeTax.Name = "txtIncomeTax"
    Me.txtIncomeTax.Size = New System.Drawing.Size(108, 21)
    Me.txtIncomeTax.TabIndex = 0
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.ForeColor = System.Drawing.Color.Black
    Me.Label14.Location = New System.Drawing.Point(11, 20)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(183, 13)
    Me.Label14.TabIndex = 14
    Me.Label14.Text = "(i) Income Tax on total income"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTotalTaxableIncome
    '
    Me.lblTotalTaxableIncome.BackColor = System.Drawing.Color.Gainsboro
    Me.lblTotalTaxableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTotalTaxableIncome.ForeColor = System.Drawing.Color.Black
    Me.lblTotalTaxableIncome.Location = New System.Drawing.Point(541, 323)
    Me.lblTotalTaxableIncome.Name = "lblTotalTaxableIncome"
    Me.lblTotalTaxableIncome.Size = New System.Drawing.Size(108, 21)
    Me.lblTotalTaxableIncome.TabIndex = 85
    '
    'lblChapter6A
    '
    Me.lblChapter6A.BackColor = System.Drawing.Color.Gainsboro
    Me.lblChapter6A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblChapter6A.ForeColor = System.Drawing.Color.Black
    Me.lblChapter6A.Location = New System.Drawing.Point(541, 255)
    Me.lblChapter6A.Name = "lblChapter6A"
    Me.lblChapter6A.Size = New System.Drawing.Size(108, 21)
    Me.lblChapter6A.TabIndex = 84
    '
    'grp10
    '
    Me.grp10.Controls.Add(Me.lblSec80CCF)
    Me.grp10.Controls.Add(Me.txtSec80CCF)
    Me.grp10.Controls.Add(Me.Label18)
    Me.grp10.Controls.Add(Me.Label4)
    Me.grp10.Controls.Add(Me.txtSec80CCE)
    Me.grp10.Controls.Add(Me.txtSecOther)
    Me.grp10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grp10.ForeColor = System.Drawing.Color.Black
    Me.grp10.Location = New System.Drawing.Point(5, 189)
    Me.grp10.Name = "grp10"
    Me.grp10.Size = New System.Drawing.Size(533, 90)
    Me.grp10.TabIndex = 3
    Me.grp10.TabStop = False
    Me.grp10.Text = "6. Total Amount Deductible Under Chapter 6A"
    '
    'lblSec80CCF
    '
    Me.lblSec80CCF.AutoSize = True
    Me.lblSec80CCF.Location = New System.Drawing.Point(2, 42)
    Me.lblSec80CCF.Name = "lblSec80CCF"
    Me.lblSec80CCF.Size = New System.Drawing.Size(258, 13)
    Me.lblSec80CCF.TabIndex = 3
    Me.lblSec80CCF.Text = "(ii) Amount deducteble under Section80CCF"
    '
    'txtSec80CCF
    '
    Me.txtSec80CCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSec80CCF.ForeColor = System.Drawing.Color.Black
    Me.txtSec80CCF.Location = New System.Drawing.Point(446, 38)
    Me.txtSec80CCF.MaxLength = 15
    Me.txtSec80CCF.Name = "txtSec80CCF"
    Me.txtSec80CCF.Size = New System.Drawing.Size(78, 21)
    Me.txtSec80CCF.TabIndex = 2
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Location = New System.Drawing.Point(2, 66)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(392, 13)
    Me.Label18.TabIndex = 1
    Me.Label18.Text = "(iii) Amount deducteble under any other provision(s) of Chapter 6A"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(2, 19)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(443, 13)
    Me.Label4.TabIndex = 0
    Me.Label4.Text = "(i) Aggregate amount of deductions under sections 80C, 80CCC and 80CCD"
    '
    'txtSec80CCE
    '
    Me.txtSec80CCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSec80CCE.ForeColor = System.Drawing.Color.Black
    Me.txtSec80CCE.Location = New System.Drawing.Point(446, 15)
    Me.txtSec80CCE.MaxLength = 15
    Me.txtSec80CCE.Name = "txtSec80CCE"
    Me.txtSec80CCE.Size = New System.Drawing.Size(78, 21)
    Me.txtSec80CCE.TabIndex = 0
    '
    'txtSecOther
    '
    Me.txtSecOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSecOther.ForeColor = System.Drawing.Color.Black
    Me.txtSecOther.Location = New System.Drawing.Point(446, 62)
    Me.txtSecOther.MaxLength = 15
    Me.txtSecOther.Name = "txtSecOther"
    Me.txtSecOther.Size = New System.Drawing.Size(78, 21)
    Me.txtSecOther.TabIndex = 1
    '
    'lblTotalGrossIncome
    '
    Me.lblTotalGrossIncome.BackColor = System.Drawing.Color.Gainsboro
    Me.lblTotalGrossIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTotalGrossIncome.ForeColor = System.Drawing.Color.Black
    Me.lblTotalGrossIncome.Location = New System.Drawing.Point(539, 165)
    Me.lblTotalGrossIncome.Name = "lblTotalGrossIncome"
    Me.lblTotalGrossIncome.Size = New System.Drawing.Size(108, 21)
    Me.lblTotalGrossIncome.TabIndex = 81
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.ForeColor = System.Drawing.Color.Crimson
    Me.Label17.Location = New System.Drawing.Point(3, 167)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(582, 13)
    Me.Label17.TabIndex = 82
    Me.Label17.Text = "5. Gross Total Income (3+4)......................................................................................................."
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtTotalOtherIncome
    '
    Me.txtTotalOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtTotalOtherIncome.ForeColor = System.Drawing.Color.Black
    Me.txtTotalOtherIncome.Location = New System.Drawing.Point(541, 122)
    Me.txtTotalOtherIncome.MaxLength = 15
    Me.txtTotalOtherIncome.Name = "txtTotalOtherIncome"
    Me.txtTotalOtherIncome.Size = New System.Drawing.Size(108, 21)
    Me.txtTotalOtherIncome.TabIndex = 2
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.ForeColor = System.Drawing.Color.Black
    Me.Label1.Location = New System.Drawing.Point(7, 124)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(516, 13)
    Me.Label1.TabIndex = 79
    Me.Label1.Text = "4. Income(including loss from house property) under any head other than head ""Salaries"" offered for TDS "
    '
    'lblIncomeChargeable
    '
    Me.lblIncomeChargeable.BackColor = System.Drawing.Color.Gainsboro
    Me.lblIncomeChargeable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblIncomeChargeable.ForeColor = System.Drawing.Color.Black
    Me.lblIncomeChargeable.Location = New System.Drawing.Point(541, 94)
    Me.lblIncomeChargeable.Name = "lblIncomeChargeable"
    Me.lblIncomeChargeable.Size = New System.Drawing.Size(108, 21)
    Me.lblIncomeChargeable.TabIndex = 77
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.Color.Crimson
    Me.Label13.Location = New System.Drawing.Point(5, 96)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(589, 13)
    Me.Label13.TabIndex = 78
    Me.Label13.Text = "3. Income Chargeable under head salaries (1 - 2).........................................................................."
    '
    'grp6
    '
    Me.grp6.Controls.Add(Me.txtSection16_3)
    Me.grp6.Controls.Add(Me.Label7)
    Me.grp6.Controls.Add(Me.txtSection16_2)
    Me.grp6.Controls.Add(Me.Label6)
    Me.grp6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grp6.ForeColor = System.Drawing.Color.Black
    Me.grp6.Location = New System.Drawing.Point(5, 46)
    Me.grp6.Name = "grp6"
    Me.grp6.Size = New System.Drawing.Size(485, 44)
    Me.grp6.TabIndex = 1
    Me.grp6.TabStop = False
    Me.grp6.Text = "2. Total Deduction under section 16"
    '
    'txtSection16_3
    '
    Me.txtSection16_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSection16_3.ForeColor = System.Drawing.Color.Black
    Me.txtSection16_3.Location = New System.Drawing.Point(339, 17)
    Me.txtSection16_3.MaxLength = 15
    Me.txtSection16_3.Name = "txtSection16_3"
    Me.txtSection16_3.Size = New System.Drawing.Size(108, 21)
    Me.txtSection16_3.TabIndex = 1
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.Location = New System.Drawing.Point(246, 19)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(82, 13)
    Me.Label7.TabIndex = 14
    Me.Label7.Text = "Section16(iii)"
    '
    'txtSection16_2
    '
    Me.txtSection16_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSection16_2.ForeColor = System.Drawing.Color.Black
    Me.txtSection16_2.Location = New System.Drawing.Point(113, 16)
    Me.txtSection16_2.MaxLength = 15
    Me.txtSection16_2.Name = "txtSection16_2"
    Me.txtSection16_2.Size = New System.Drawing.Size(108, 21)
    Me.txtSection16_2.TabIndex = 0
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Black
    Me.Label6.Location = New System.Drawing.Point(24, 19)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(79, 13)
    Me.Label6.TabIndex = 12
    Me.Label6.Text = "Section16(ii)"
    '
    'lblSection16
    '
    Me.lblSection16.BackColor = System.Drawing.Color.Gainsboro
    Me.lblSection16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSection16.ForeColor = System.Drawing.Color.Black
    Me.lblSection16.Location = New System.Drawing.Point(541, 56)
    Me.lblSection16.Name = "lblSection16"
    Me.lblSection16.Size = New System.Drawing.Size(108, 21)
    Me.lblSection16.TabIndex = 76
    '
    'txtTotalSalary
    '
    Me.txtTotalSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtTotalSalary.ForeColor = System.Drawing.Color.Black
    Me.txtTotalSalary.Location = New System.Drawing.Point(544, 5)
    Me.txtTotalSalary.MaxLength = 15
    Me.txtTotalSalary.Name = "txtTotalSalary"
    Me.txtTotalSalary.Size = New System.Drawing.Size(108, 21)
    Me.txtTotalSalary.TabIndex = 0
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Black
    Me.Label10.Location = New System.Drawing.Point(8, 7)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(608, 13)
    Me.Label10.TabIndex = 74
    Me.Label10.Text = "1. Total Amount of Salary.................................................................................................................."
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.mskFromDate)
    Me.GroupBox1.Controls.Add(Me.mskToDate)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
    Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
    Me.GroupBox1.Location = New System.Drawing.Point(0, 64)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(843, 43)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Date from which employed with current employer"
    '
    'mskFromDate
    '
    Me.mskFromDate.BeepOnError = True
    Me.mskFromDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.mskFromDate.Location = New System.Drawing.Point(104, 16)
    Me.mskFromDate.Mask = "##/##/####"
    Me.mskFromDate.Name = "mskFromDate"
    Me.mskFromDate.Size = New System.Drawing.Size(88, 21)
    Me.mskFromDate.TabIndex = 0
    '
    'mskToDate
    '
    Me.mskToDate.BeepOnError = True
    Me.mskToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.mskToDate.Location = New System.Drawing.Point(362, 16)
    Me.mskToDate.Mask = "##/##/####"
    Me.mskToDate.Name = "mskToDate"
    Me.mskToDate.Size = New System.Drawing.Size(88, 21)
    Me.mskToDate.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(297, 19)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(55, 13)
    Me.Label2.TabIndex = 59
    Me.Label2.Text = " Date To"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Black
    Me.Label9.Location = New System.Drawing.Point(31, 19)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(67, 13)
    Me.Label9.TabIndex = 58
    Me.Label9.Text = "Date From"
    '
    'grpDeducteeDetails
    '
    Me.grpDeducteeDetails.Controls.Add(Me.lblPAN)
    Me.grpDeducteeDetails.Controls.Add(Me.Label3)
    Me.grpDeducteeDetails.Controls.Add(Me.lblCategory)
    Me.grpDeducteeDetails.Controls.Add(Me.Label21)
    Me.grpDeducteeDetails.Controls.Add(Me.cmbEmployee)
    Me.grpDeducteeDetails.Controls.Add(Me.Label19)
    Me.grpDeducteeDetails.Dock = System.Windows.Forms.DockStyle.Top
    Me.grpDeducteeDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.grpDeducteeDetails.ForeColor = System.Drawing.Color.MediumBlue
    Me.grpDeducteeDetails.Location = New System.Drawing.Point(0, 0)
    Me.grpDeducteeDetails.Name = "grpDeducteeDetails"
    Me.grpDeducteeDetails.Size = New System.Drawing.Size(843, 64)
    Me.grpDeducteeDetails.TabIndex = 0
    Me.grpDeducteeDetails.TabStop = False
    Me.grpDeducteeDetails.Text = "Employee"
    '
    'lblPAN
    '
    Me.lblPAN.BackColor = System.Drawing.Color.Gainsboro
    Me.lblPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblPAN.ForeColor = System.Drawing.Color.Black
    Me.lblPAN.Location = New System.Drawing.Point(241, 38)
    Me.lblPAN.Name = "lblPAN"
    Me.lblPAN.Size = New System.Drawing.Size(108, 20)
    Me.lblPAN.TabIndex = 2
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Black
    Me.Label3.Location = New System.Drawing.Point(198, 40)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(43, 13)
    Me.Label3.TabIndex = 15
    Me.Label3.Text = "PAN #"
    '
    'lblCategory
    '
    Me.lblCategory.BackColor = System.Drawing.Color.Gainsboro
    Me.lblCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblCategory.ForeColor = System.Drawing.Color.Black
    Me.lblCategory.Location = New System.Drawing.Point(71, 38)
    Me.lblCategory.Name = "lblCategory"
    Me.lblCategory.Size = New System.Drawing.Size(104, 20)
    Me.lblCategory.TabIndex = 1
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.ForeColor = System.Drawing.Color.Black
    Me.Label21.Location = New System.Drawing.Point(8, 40)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(60, 13)
    Me.Label21.TabIndex = 13
    Me.Label21.Text = "Category"
    '
    'cmbEmployee
    '
    Me.cmbEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbEmployee.Location = New System.Drawing.Point(72, 16)
    Me.cmbEmployee.Name = "cmbEmployee"
    Me.cmbEmployee.Size = New System.Drawing.Size(529, 21)
    Me.cmbEmployee.TabIndex = 0
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.ForeColor = System.Drawing.Color.Black
    Me.Label19.Location = New System.Drawing.Point(27, 18)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(40, 13)
    Me.Label19.TabIndex = 13
    Me.Label19.Text = "Name"
    '
    'lnkHRALandlord
    '
    Me.lnkHRALandlord.AutoSize = True
    Me.lnkHRALandlord.Location = New System.Drawing.Point(258, 29)
    Me.lnkHRALandlord.Name = "lnkHRALandlord"
    Me.lnkHRALandlord.Size = New System.Drawing.Size(394, 13)
    Me.lnkHRALandlord.TabIndex = 106
    Me.lnkHRALandlord.TabStop = True
    Me.lnkHRALandlord.Text = "Whether aggregate rent payment exceeds rupees one lakh during previous year"
    '
    'lnkHPInterest
    '
    Me.lnkHPInterest.AutoSize = True
    Me.lnkHPInterest.Location = New System.Drawing.Point(246, 146)
    Me.lnkHPInterest.Name = "lnkHPInterest"
    Me.lnkHPInterest.Size = New System.Drawing.Size(401, 13)
    Me.lnkHPInterest.TabIndex = 107
    Me.lnkHPInterest.TabStop = True
    Me.lnkHPInterest.Text = "Whether Interest paid  to the lender under the head 'Income from house property"
    '
    'Frm_Salary
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(847, 726)
    Me.ControlBox = False
    Me.Controls.Add(Me.pnlMain)
    Me.Controls.Add(Me.pnlBottom)
    Me.Controls.Add(Me.pnlTop)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "Frm_Salary"
    Me.Text = "Salary Details"
    Me.pnlTop.ResumeLayout(False)
    Me.pnlTop.PerformLayout()
    Me.pnlBottom.ResumeLayout(False)
    Me.pnlMain.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.pnlSD.ResumeLayout(False)
    Me.pnlSD.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.grp13.ResumeLayout(False)
    Me.grp13.PerformLayout()
    Me.grp10.ResumeLayout(False)
    Me.grp10.PerformLayout()
    Me.grp6.ResumeLayout(False)
    Me.grp6.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.grpDeducteeDetails.ResumeLayout(False)
    Me.grpDeducteeDetails.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents pnlTop As System.Windows.Forms.Panel
  Friend WithEvents pnlBottom As System.Windows.Forms.Panel
  Friend WithEvents cmdOK As System.Windows.Forms.Button
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents pnlMain As System.Windows.Forms.Panel
  Friend WithEvents grpDeducteeDetails As System.Windows.Forms.GroupBox
  Friend WithEvents cmbEmployee As System.Windows.Forms.ComboBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents lblCategory As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents lblPAN As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents txtReliefSec89 As System.Windows.Forms.TextBox
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents lblNetTaxPayable As System.Windows.Forms.Label
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents lblTDSDifference As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents lblTotalTax As System.Windows.Forms.Label
  Friend WithEvents grp13 As System.Windows.Forms.GroupBox
  Friend WithEvents txtEducationCess As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents txtSurcharge As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txtIncomeTax As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents lblTotalTaxableIncome As System.Windows.Forms.Label
  Friend WithEvents lblChapter6A As System.Windows.Forms.Label
  Friend WithEvents grp10 As System.Windows.Forms.GroupBox
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents lblTotalGrossIncome As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents txtTotalOtherIncome As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lblIncomeChargeable As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents grp6 As System.Windows.Forms.GroupBox
  Friend WithEvents txtSection16_3 As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txtSection16_2 As System.Windows.Forms.TextBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents lblSection16 As System.Windows.Forms.Label
  Friend WithEvents txtTotalSalary As System.Windows.Forms.TextBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents txtSec80CCE As System.Windows.Forms.TextBox
  Friend WithEvents txtSecOther As System.Windows.Forms.TextBox
  Friend WithEvents pnlSD As System.Windows.Forms.Panel
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents lblSalarySNo As System.Windows.Forms.Label
  Friend WithEvents lblSec80CCF As System.Windows.Forms.Label
  Friend WithEvents mskFromDate As System.Windows.Forms.MaskedTextBox
  Friend WithEvents mskToDate As System.Windows.Forms.MaskedTextBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents txtPrevTaxableIncome As System.Windows.Forms.TextBox
  Friend WithEvents lblPrevTaxableIncomeCap As System.Windows.Forms.Label
  Friend WithEvents txtCurTaxableIncome As System.Windows.Forms.TextBox
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents txtPrevTDS As System.Windows.Forms.TextBox
  Friend WithEvents lblPrevTDSCap As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents txtCurTDS As System.Windows.Forms.TextBox
  Friend WithEvents lblTotalTDS As System.Windows.Forms.Label
  Friend WithEvents lnkHPInterest As System.Windows.Forms.LinkLabel
  Friend WithEvents lnkHRALandlord As System.Windows.Forms.LinkLabel
  Friend WithEvents txtSec80CCF As System.Windows.Forms.TextBox
End Class
