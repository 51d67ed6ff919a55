''' <summary>
''' Asks whether interest is paid to the lender under the head "Income from house property" and,
''' when it is, the lender's PAN and name: the rent dialog with the lender's fields.
''' </summary>
Public Class Frm_Salary_HPInterest
  Protected Overrides Sub s_GetDetails()
    optYes.Checked = objSalary.InterestToLender
    txtPAN.Text = objSalary.LenderPAN
    txtName.Text = objSalary.LenderName
  End Sub

  Protected Overrides Sub s_SetDetails()
    objSalary.InterestToLender = optYes.Checked
    objSalary.LenderPAN = If(optYes.Checked, txtPAN.Text, "")
    objSalary.LenderName = If(optYes.Checked, txtName.Text, "")
  End Sub
End Class
