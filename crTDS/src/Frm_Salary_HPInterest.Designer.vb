<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Salary_HPInterest
    Inherits Frm_Salary_HRALandlord

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.SuspendLayout()
    '
    'lblQuestion
    '
    Me.lblQuestion.Text = "Whether interest is paid to the lender under the head 'Income from house property'"
    '
    'lblPAN
    '
    Me.lblPAN.Text = "PAN of Lender"
    '
    'lblName
    '
    Me.lblName.Text = "Name of Lender"
    '
    'Frm_Salary_HPInterest
    '
    Me.Name = "Frm_Salary_HPInterest"
    Me.Text = "Interest to Lender"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
