Public Class Frm_Salary_HPInterest
  Inherits System.Windows.Forms.Form
End Class
