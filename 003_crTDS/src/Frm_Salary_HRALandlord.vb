Public Class Frm_Salary_HRALandlord
  Inherits System.Windows.Forms.Form
End Class
