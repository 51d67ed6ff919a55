<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CR2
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
    Me.lvwSD = New System.Windows.Forms.ListView()
    Me.pnlBottom = New System.Windows.Forms.Panel()
    Me.lblTotalSalaryRecords = New System.Windows.Forms.Label()
    Me.lblTotalSalaryAmount = New System.Windows.Forms.Label()
    Me.cmdAdd = New System.Windows.Forms.Button()
    Me.cmdEdit = New System.Windows.Forms.Button()
    Me.pnlBottom.SuspendLayout()
    Me.SuspendLayout()
    '
    'lvwSD
    '
    Me.lvwSD.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lvwSD.FullRowSelect = True
    Me.lvwSD.GridLines = True
    Me.lvwSD.HideSelection = False
    Me.lvwSD.MultiSelect = False
    Me.lvwSD.Name = "lvwSD"
    Me.lvwSD.TabIndex = 0
    Me.lvwSD.View = System.Windows.Forms.View.Details
    '
    'pnlBottom
    '
    Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlBottom.Controls.Add(Me.lblTotalSalaryRecords)
    Me.pnlBottom.Controls.Add(Me.lblTotalSalaryAmount)
    Me.pnlBottom.Controls.Add(Me.cmdAdd)
    Me.pnlBottom.Controls.Add(Me.cmdEdit)
    Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlBottom.Name = "pnlBottom"
    Me.pnlBottom.Size = New System.Drawing.Size(900, 37)
    Me.pnlBottom.TabIndex = 1
    '
    'lblTotalSalaryRecords
    '
    Me.lblTotalSalaryRecords.AutoSize = True
    Me.lblTotalSalaryRecords.Location = New System.Drawing.Point(8, 12)
    Me.lblTotalSalaryRecords.Name = "lblTotalSalaryRecords"
    '
    'lblTotalSalaryAmount
    '
    Me.lblTotalSalaryAmount.AutoSize = True
    Me.lblTotalSalaryAmount.Location = New System.Drawing.Point(200, 12)
    Me.lblTotalSalaryAmount.Name = "lblTotalSalaryAmount"
    '
    'cmdAdd
    '
    Me.cmdAdd.Location = New System.Drawing.Point(740, 6)
    Me.cmdAdd.Name = "cmdAdd"
    Me.cmdAdd.Size = New System.Drawing.Size(68, 23)
    Me.cmdAdd.TabIndex = 0
    Me.cmdAdd.Text = "&Add"
    '
    'cmdEdit
    '
    Me.cmdEdit.Location = New System.Drawing.Point(816, 6)
    Me.cmdEdit.Name = "cmdEdit"
    Me.cmdEdit.Size = New System.Drawing.Size(68, 23)
    Me.cmdEdit.TabIndex = 1
    Me.cmdEdit.Text = "&Edit"
    '
    'Frm_CR2
    '
    Me.ClientSize = New System.Drawing.Size(900, 760)
    Me.Controls.Add(Me.lvwSD)
    Me.Controls.Add(Me.pnlBottom)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Name = "Frm_CR2"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Salary Details"
    Me.pnlBottom.ResumeLayout(False)
    Me.pnlBottom.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents lvwSD As System.Windows.Forms.ListView
  Friend WithEvents pnlBottom As System.Windows.Forms.Panel
  Friend WithEvents lblTotalSalaryRecords As System.Windows.Forms.Label
  Friend WithEvents lblTotalSalaryAmount As System.Windows.Forms.Label
  Friend WithEvents cmdAdd As System.Windows.Forms.Button
  Friend WithEvents cmdEdit As System.Windows.Forms.Button
End Class
