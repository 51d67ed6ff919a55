''' <summary>
''' The rules the salary form rests on.
''' </summary>
Public Class RulesTests
  ''' <summary>
  ''' An amount box takes a key when the text it leaves is a number of at most 15 digits and 2
  ''' decimals, with a leading minus only where allowed; a key replaces the selection.
  ''' </summary>
  <TestCase("12", 2, 0, "3", False, False)>
  <TestCase("12.5", 4, 0, ".", False, True)>
  <TestCase("12.55", 5, 0, "1", False, True)>
  <TestCase("123456789012345", 15, 0, "6", False, True)>
  <TestCase("123456789012345", 14, 1, "6", False, False)>
  <TestCase("12", 1, 0, "-", True, True)>
  <TestCase("12.55", 5, 0, ChrW(8), False, False)>
  Public Sub KeyFilter(ByVal pStrText As String, ByVal pIntStart As Integer, ByVal pIntLength As Integer, ByVal pChrKey As Char, ByVal pblnAllowMinus As Boolean, ByVal pblnRefused As Boolean)
    Dim txt As New TextBox With {.Text = pStrText, .SelectionStart = pIntStart, .SelectionLength = pIntLength}
    Dim e As New KeyPressEventArgs(pChrKey)
    CM_IsFloatingPoint(txt, e, 15, 2, pblnAllowMinus)
    Assert.AreEqual(pblnRefused, e.Handled)
  End Sub

  <Test> Public Sub DateCheck()
    Dim msk As New MaskedTextBox With {.Mask = "##/##/####"}
    Assert.IsTrue(CM_IsValidDate(msk, True, False, True, False))
    msk.Text = "29/02/2016"
    Assert.IsTrue(CM_IsValidDate(msk, True, False, True, False))
    msk.Text = "29/02/2017"
    Assert.AreEqual("Enter a valid date as dd/mm/yyyy", MessageOf(Sub() Assert.IsFalse(CM_IsValidDate(msk, True, False, True, False))))
  End Sub

  ''' <summary>
  ''' A record compares equal to its loaded copy until a field changes; a change of employee alone
  ''' is a PAN-only update, with a changed date or amount it is not.
  ''' </summary>
  <Test> Public Sub CompareObjectAndIsOnlyPANUpdate()
    Dim objSample As Cls_Batch = ReadXML(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "SampleBatch.xml"))
    Dim objOSalary As Cls_Salary = objSample.CompanySettings.SalaryCollection(1)
    Dim objSalary As Cls_Salary = ReadXML(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "SampleBatch.xml")).CompanySettings.SalaryCollection(1)
    Assert.IsTrue(objSalary.CompareObject(objOSalary))
    Assert.IsFalse(objSalary.IsOnlyPANUpdate(objOSalary))
    objSalary.ToDate = "30/03/2017"
    Assert.IsFalse(objSalary.CompareObject(objOSalary))
    objSalary.ToDate = objOSalary.ToDate
    objSalary.DeducteeID = 4
    objSalary.Employee = objSample.CompanySettings.GetDeductee(4)
    Assert.IsFalse(objSalary.CompareObject(objOSalary))
    Assert.IsTrue(objSalary.IsOnlyPANUpdate(objOSalary))
    objSalary.TDSDifference = 1
    Assert.IsFalse(objSalary.IsOnlyPANUpdate(objOSalary))
  End Sub

  ''' <summary>
  ''' WriteXML writes objBatch to the file that was opened, and it reads back field for field.
  ''' </summary>
  <Test> Public Sub SaveAndLoad()
    RunProgram(201617, Sub(frmCR2) frmCR2.Close())
    With CType(objBatch.CompanySettings.SalaryCollection(2), Cls_Salary)
      .Surcharge = 12.5
      .SalaryMode = Cls_Salary.enumSalaryMode.OnlyPanUpdate
      .UpdationIndicator = True
      .ProgramUpdate = True
    End With
    WriteXML()
    OpenBatch(BatchFile)
    With CType(objBatch.CompanySettings.SalaryCollection(2), Cls_Salary)
      Assert.AreEqual(12.5, .Surcharge)
      Assert.AreEqual(Cls_Salary.enumSalaryMode.OnlyPanUpdate, .SalaryMode)
      Assert.IsTrue(.UpdationIndicator AndAlso .ProgramUpdate)
      Assert.AreEqual(RENLEZA.TDS.Const.EnumCategory.SeniorCitizen60, .Employee.Category)
      Assert.IsTrue(.CompareObject(objOBatch.CompanySettings.SalaryCollection(2)))
    End With
  End Sub
End Class
