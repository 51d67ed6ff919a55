''' <summary>
''' A batch file: the deductor's settings with its employees and salary records.
''' </summary>
Public Class Cls_Batch
  Public CompanySettings As New Cls_CompanySettings
End Class

''' <summary>
''' Holds the employees and the salary records in 1-based collections, Item(1) to Count. The
''' arrays are the same collections as the batch file stores them.
''' </summary>
Public Class Cls_CompanySettings
  <Xml.Serialization.XmlIgnore()> Public DeducteeCollection As New Collection
  <Xml.Serialization.XmlIgnore()> Public SalaryCollection As New Collection

  Public Property Deductees() As Cls_Deductee()
    Get
      Return DeducteeCollection.Cast(Of Cls_Deductee).ToArray()
    End Get
    Set(ByVal value As Cls_Deductee())
      DeducteeCollection = New Collection
      For Each oDeductee As Cls_Deductee In value
        DeducteeCollection.Add(oDeductee)
      Next
    End Set
  End Property

  Public Property Salaries() As Cls_Salary()
    Get
      Return SalaryCollection.Cast(Of Cls_Salary).ToArray()
    End Get
    Set(ByVal value As Cls_Salary())
      SalaryCollection = New Collection
      For Each oSalary As Cls_Salary In value
        AddSalary(oSalary)
      Next
    End Set
  End Property

  Public Function GetDeductee(ByVal pIntPosition As Integer) As Cls_Deductee
    Return DeducteeCollection.Item(pIntPosition)
  End Function

  Public Function GetMaxSalarySNo() As Integer
    GetMaxSalarySNo = 0
    For Each oSalary As Cls_Salary In SalaryCollection
      If oSalary.SalarySNo > GetMaxSalarySNo Then GetMaxSalarySNo = oSalary.SalarySNo
    Next
  End Function

  Public Sub AddSalary(ByVal pSalary As Cls_Salary)
    SalaryCollection.Add(pSalary)
  End Sub

  ''' <summary>
  ''' The sum of every record's TotalTDS.
  ''' </summary>
  Public Function GetSalaryAmountWoDelete() As Double
    GetSalaryAmountWoDelete = 0
    For Each oSalary As Cls_Salary In SalaryCollection
      GetSalaryAmountWoDelete += oSalary.TotalTDS
    Next
  End Function
End Class
