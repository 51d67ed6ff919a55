''' <summary>
''' One employee's salary record. Dates are kept as typed, dd/mm/yyyy.
''' </summary>
Public Class Cls_Salary
  Public Enum enumSalaryMode
    ExistSalary
    NewSalary
    UpdateSalary
    OnlyPanUpdate
  End Enum

  Public SalaryID As Integer
  Public SalarySNo As Integer
  ''' <summary>
  ''' The employee's 1-based position in DeducteeCollection; Employee is that deductee.
  ''' </summary>
  Public DeducteeID As Integer
  <Xml.Serialization.XmlIgnore()> Public Employee As Cls_Deductee
  Public FromDate As String
  Public ToDate As String
  Public TotalSalary As Double
  Public Section16_2 As Double
  Public Section16_3 As Double
  Public IncomeChargeable As Double
  Public TotalOtherIncome As Double
  Public TotalGrossIncome As Double
  Public Sec80CCE As Double
  Public Sec80CCF As Double
  Public SecOther As Double
  Public CurTaxableIncome As Double
  Public PrevTaxableIncome As Double
  Public TotalTaxableIncome As Double
  Public IncomeTax As Double
  Public Surcharge As Double
  Public EducationCess As Double
  Public ReliefSec89 As Double
  Public NetIncomeTaxPayble As Double
  Public CurTDS As Double
  Public PrevTDS As Double
  Public TotalTDS As Double
  Public TDSDifference As Double
  ''' <summary>
  ''' The answers of the rent and lender dialogs, with the details kept for a yes.
  ''' </summary>
  Public RentExceedsLakh As Boolean
  Public LandlordPAN As String = ""
  Public LandlordName As String = ""
  Public InterestToLender As Boolean
  Public LenderPAN As String = ""
  Public LenderName As String = ""

  Public SalaryMode As enumSalaryMode = enumSalaryMode.ExistSalary
  ''' <summary>
  ''' The row's mark: 0 new, 1 updated, -1 none.
  ''' </summary>
  Public ImageIndex As Integer = -1
  Public UpdationIndicator As Boolean
  Public ProgramUpdate As Boolean

  ''' <summary>
  ''' The dates, amounts and dialogs' answers, in a fixed order, for the comparisons below.
  ''' </summary>
  Private Function f_Figures() As Object()
    Return New Object() {FromDate, ToDate, TotalSalary, Section16_2, Section16_3, IncomeChargeable, TotalOtherIncome,
      TotalGrossIncome, Sec80CCE, Sec80CCF, SecOther, CurTaxableIncome, PrevTaxableIncome, TotalTaxableIncome, IncomeTax,
      Surcharge, EducationCess, ReliefSec89, NetIncomeTaxPayble, CurTDS, PrevTDS, TotalTDS, TDSDifference,
      RentExceedsLakh, LandlordPAN, LandlordName, InterestToLender, LenderPAN, LenderName}
  End Function

  ''' <summary>
  ''' True when the employee, the employee's PAN, the dates, the amounts and the dialogs' answers
  ''' all equal the other's.
  ''' </summary>
  Public Function CompareObject(ByVal pSalary As Cls_Salary) As Boolean
    Return SalarySNo = pSalary.SalarySNo AndAlso DeducteeID = pSalary.DeducteeID AndAlso
      Employee.PAN = pSalary.Employee.PAN AndAlso f_Figures().SequenceEqual(pSalary.f_Figures())
  End Function

  ''' <summary>
  ''' True when only the employee's PAN differs: the dates, amounts and answers are the other's.
  ''' </summary>
  Public Function IsOnlyPANUpdate(ByVal pSalary As Cls_Salary) As Boolean
    Return Employee.PAN <> pSalary.Employee.PAN AndAlso f_Figures().SequenceEqual(pSalary.f_Figures())
  End Function
End Class
