''' <summary>
''' An employee of the batch.
''' </summary>
Public Class Cls_Deductee
  Public PAN As String
  ''' <summary>
  ''' The employee's PAN reference number, the list column between PAN and Name.
  ''' </summary>
  Public PANRefNo As String
  Public Name As String
  Public Category As RENLEZA.TDS.Const.EnumCategory

  Public Function GetPANRefNo(ByVal pbln As Boolean) As String
    Return PANRefNo
  End Function

  Public Function GetCategoryStr() As String
    Select Case Category
      Case RENLEZA.TDS.Const.EnumCategory.Woman
        Return "Woman"
      Case RENLEZA.TDS.Const.EnumCategory.SeniorCitizen60
        Return "Senior Citizen"
      Case RENLEZA.TDS.Const.EnumCategory.SeniorCitizen80
        Return "Super Senior Citizen"
      Case Else
        Return "Others"
    End Select
  End Function
End Class
