''' <summary>
''' The salary records listed, added, edited and corrected, each run through the program as it
''' starts: Frm_CR2 and the Frm_Salary it opens. The sample batch has records 1 (row 0, employee 1)
''' and 2 (row 1, employee 3).
''' </summary>
Public Class SalaryTests
  ''' <summary>
  ''' The sample's two records each make one row of the text plus 16 sub-items, built in
  ''' SalaryCollection's order as Frm_CR2_Load reads the batch.
  ''' </summary>
  <Test> Public Sub StartListsTheBatch()
    RunProgram(201617, Sub(frmCR2)
      Assert.AreEqual(2, frmCR2.lvwSD.Items.Count)
      With frmCR2.lvwSD.Items(1)
        Assert.AreEqual(17, .SubItems.Count)
        Assert.AreEqual({"2", "CDEPR3456H", "E003", "Ramesh Rao", "Senior Citizen"}, .SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(5).Select(Function(s) s.Text))
        ' Sub-item 15 is the Total TDS column; record 2 stores 2500.
        Assert.AreEqual("2500", .SubItems(15).Text)
        ' -1 is the no-mark index, so a record as loaded shows no mark.
        Assert.AreEqual(-1, .ImageIndex)
      End With
      Assert.AreEqual("Total Deductions : 2", frmCR2.lblTotalSalaryRecords.Text)
      ' The label sums every record's TotalTDS: 2500 from record 2 leaves 12627 for record 1,
      ' making 15127, and the "00.00" format adds the decimals.
      Assert.AreEqual("Total TDS Amount : 15127.00", frmCR2.lblTotalSalaryAmount.Text)
    End Sub)
  End Sub

  <Test> Public Sub AddNewRecord()
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, -1, Sub(frm)
        FillSalary(frm, 1)
        Assert.AreEqual("BCDPS2345G", frm.lblPAN.Text)
        Assert.AreEqual("Woman", frm.lblCategory.Text)
        frm.cmdOK.PerformClick()
        Assert.IsFalse(frm.Visible)
      End Sub)
      ' The added record becomes the third row, numbered 3, with mark 0 for new.
      With frmCR2.lvwSD.Items(2)
        Assert.AreEqual("3", .Text)
        Assert.AreEqual(0, .ImageIndex)
        Assert.AreEqual("10300", .SubItems(15).Text)
      End With
      Assert.AreEqual("Total Deductions : 3", frmCR2.lblTotalSalaryRecords.Text)
      ' The new record's 10300 is added to the loaded 15127, giving 25427.
      Assert.AreEqual("Total TDS Amount : 25427.00", frmCR2.lblTotalSalaryAmount.Text)
      ' Reading the file again shows that OK has already written the batch to disk;
      ' SalaryCollection is 1-based, so item 3 is the new record.
      Dim objSaved As Cls_Salary = ReadXML(BatchFile).CompanySettings.SalaryCollection(3)
      Assert.AreEqual(Cls_Salary.enumSalaryMode.NewSalary, objSaved.SalaryMode)
      Assert.AreEqual("BCDPS2345G", objSaved.Employee.PAN)
    End Sub)
  End Sub

  ''' <summary>
  ''' A record added in one run loads back, marked new, at the next start and is edited there.
  ''' </summary>
  <Test> Public Sub EditAddedRecordAfterRestart()
    ' This first run starts from a fresh copy of the sample; the second keeps the file this run
    ' writes.
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      FillSalary(frm, 1)
      frm.cmdOK.PerformClick()
    End Sub))
    RunProgram(201617, Sub(frmCR2)
      Assert.AreEqual(0, frmCR2.lvwSD.Items(2).ImageIndex)
      OpenSalary(frmCR2, 2, Sub(frm)
        ' The record was saved with SalaryMode NewSalary, so cmdEdit opens it as EditNew rather
        ' than Update.
        Assert.AreEqual(enumMode.EditNew, frm.penmMode)
        Assert.AreEqual("400000", frm.txtTotalSalary.Text)
        Assert.AreEqual("31/03/2017", frm.mskToDate.Text)
        ' FillSalary's 10000 tax plus 300 cess makes 10300 payable; dropping the current TDS to
        ' 10000 leaves a shortfall of 300.
        frm.txtCurTDS.Text = "10000"
        frm.cmdOK.PerformClick()
      End Sub)
      Assert.AreEqual("10000", frmCR2.lvwSD.Items(2).SubItems(15).Text)
      Assert.AreEqual("300", frmCR2.lvwSD.Items(2).SubItems(16).Text)
      ' An edited new record keeps the new mark and is not shown as updated.
      Assert.AreEqual(0, frmCR2.lvwSD.Items(2).ImageIndex)
    End Sub, pblnRestart:=True)
  End Sub

  ''' <summary>
  ''' A changed record is marked updated, one whose employee alone changed PAN-only, one left as
  ''' loaded unmarked; the marks and modes load back at the next start.
  ''' </summary>
  <Test> Public Sub CorrectionMarks()
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, 0, Sub(frm)
        Assert.AreEqual(enumMode.Update, frm.penmMode)
        frm.txtCurTDS.Text = "12000"
        frm.txtPrevTDS.Text = "627"
        frm.cmdOK.PerformClick()
      End Sub)
      ' Changing the TDS figures makes the record differ from the loaded baseline, so it is marked
      ' updated.
      Assert.AreEqual(1, frmCR2.lvwSD.Items(0).ImageIndex)
      OpenSalary(frmCR2, 1, Sub(frm)
        ' Only the employee changes here, which the salary record treats as a PAN-only update.
        frm.cmbEmployee.SelectedIndex = 3
        frm.cmdOK.PerformClick()
      End Sub)
      ' The row now shows the PAN of the employee at list index 3.
      Assert.AreEqual("DEFPM4567J", frmCR2.lvwSD.Items(1).SubItems(1).Text)
      Assert.AreEqual(1, frmCR2.lvwSD.Items(1).ImageIndex)
    End Sub)
    ' A restart reloads the file, so the marks and modes come from what OK saved.
    RunProgram(201617, Sub(frmCR2)
      Assert.AreEqual(1, frmCR2.lvwSD.Items(0).ImageIndex)
      Assert.AreEqual(Cls_Salary.enumSalaryMode.UpdateSalary, objBatch.CompanySettings.SalaryCollection(1).SalaryMode)
      Assert.AreEqual(Cls_Salary.enumSalaryMode.OnlyPanUpdate, objBatch.CompanySettings.SalaryCollection(2).SalaryMode)
    End Sub, pblnRestart:=True)
    ' A fresh sample copy is used here; OK with nothing changed leaves the record equal to the
    ' baseline, so it stays unmarked and ExistSalary.
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, 0, Sub(frm) frm.cmdOK.PerformClick())
      Assert.AreEqual(-1, frmCR2.lvwSD.Items(0).ImageIndex)
      Assert.AreEqual(Cls_Salary.enumSalaryMode.ExistSalary, objBatch.CompanySettings.SalaryCollection(1).SalaryMode)
    End Sub)
  End Sub

  <Test> Public Sub TotalsFollowTyping()
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      frm.txtTotalSalary.Text = "600000"
      frm.txtSection16_2.Text = "5000"
      frm.txtSection16_3.Text = "2400"
      frm.txtTotalOtherIncome.Text = "-10000"
      frm.txtSec80CCE.Text = "150000"
      frm.txtSec80CCF.Text = "20000"
      frm.txtSecOther.Text = "5000"
      frm.txtPrevTaxableIncome.Text = "50000"
      frm.txtIncomeTax.Text = "12345"
      frm.txtSurcharge.Text = "100"
      frm.txtReliefSec89.Text = "1000"
      frm.txtCurTDS.Text = "10000"
      frm.txtPrevTDS.Text = "1000"
      ' Worked through: 5000+2400=7400; 600000-7400=592600; 592600-10000=582600;
      ' 150000+20000+5000=175000; 582600-175000=407600; +50000=457600; cess 370 on the 12345 tax;
      ' 12345+100+370=12815; 12815-1000 relief=11815; 10000+1000=11000 TDS; 11815-11000=815.
      Assert.AreEqual({"7400.00", "592600.00", "582600.00", "175000.00", "407600.00", "457600.00", "370", "12815.00", "11815.00", "11000.00", "815.00"},
        {frm.lblSection16.Text, frm.lblIncomeChargeable.Text, frm.lblTotalGrossIncome.Text, frm.lblChapter6A.Text,
         frm.txtCurTaxableIncome.Text, frm.lblTotalTaxableIncome.Text, frm.txtEducationCess.Text, frm.lblTotalTax.Text,
         frm.lblNetTaxPayable.Text, frm.lblTotalTDS.Text, frm.lblTDSDifference.Text})
      frm.cmdCancel.PerformClick()
    End Sub))
  End Sub

  <Test> Public Sub OkRefusesAndKeepsTheFormOpen()
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, -1, Sub(frm)
        ' Employee 0 already has record 1, so adding another record for that employee is refused.
        FillSalary(frm, 0)
        Assert.AreEqual("Salary Details for selected employee is already entered", MessageOf(AddressOf frm.cmdOK.PerformClick))
        FillSalary(frm, 1)
        frm.mskFromDate.Text = ""
        Assert.AreEqual("Select From date", MessageOf(AddressOf frm.cmdOK.PerformClick))
        Assert.IsTrue(frm.mskFromDate.Focused)
        frm.mskFromDate.Text = "01/04/2017"
        ' 01/04/2017 falls after the To date of 31/03/2017 that FillSalary set.
        Assert.AreEqual("From Date should be less than the To Date", MessageOf(AddressOf frm.cmdOK.PerformClick))
        frm.mskFromDate.Text = "01/04/2016"
        frm.txtReliefSec89.Text = "20000"
        ' A relief of 20000 exceeds the 10300 payable, so the net amount would go below zero.
        Assert.AreEqual("Net Tax payable cannot be negative", MessageOf(AddressOf frm.cmdOK.PerformClick))
        Assert.IsTrue(frm.Visible)
        frm.cmdCancel.PerformClick()
      End Sub)
      ' Every refusal and the final Cancel leave the collection at the sample's two records.
      Assert.AreEqual(2, objBatch.CompanySettings.SalaryCollection.Count)
    End Sub)
    ' A stored total that its two parts do not make is refused until a TDS box is retyped.
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, 1, Sub(frm)
      ' The file now stores 2600 as the total, but the stored parts still add up to 2500.
      Assert.AreEqual("Total TDS must be equal TDS of Current Employer and Previous Employer.", MessageOf(AddressOf frm.cmdOK.PerformClick))
      frm.cmdCancel.PerformClick()
    End Sub), pStrFind:="<TotalTDS>2500</TotalTDS>", pStrReplace:="<TotalTDS>2600</TotalTDS>")
  End Sub

  ''' <summary>
  ''' Parts in paise whose floating sums are inexact still make their two-decimal totals.
  ''' </summary>
  <Test> Public Sub OkTakesTotalsInPaise()
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      FillSalary(frm, 1)
      frm.txtTotalSalary.Text = "400000.10"
      frm.txtPrevTaxableIncome.Text = "0.10"
      frm.txtCurTDS.Text = "10300.10"
      frm.txtPrevTDS.Text = "0.20"
      ' An empty text means no message box appeared, so OK accepted the totals despite
      ' floating-point rounding.
      Assert.AreEqual("", MessageOf(AddressOf frm.cmdOK.PerformClick))
      Assert.IsFalse(frm.Visible)
    End Sub))
  End Sub

  ''' <summary>
  ''' Up to 201112 the box is for infra bonds, capped at 20,000; later for the equity scheme, capped
  ''' at 25,000. The links show only after 201516.
  ''' </summary>
  <TestCase(201112, "(ii) Investment in Infra Bonds (Section 80CCF)", "20000", "Investment in Infra Bonds (Section 80CCF) can not greater than 20,000", False)>
  <TestCase(201516, "(ii) Investment in Rajiv Gandhi Equity Scheme (Section 80CCG)", "25000", "Investment in Rajiv Gandhi Equity Scheme (Section 80CCG) can not greater than 25,000", False)>
  <TestCase(201617, "(ii) Investment in Rajiv Gandhi Equity Scheme (Section 80CCG)", "25000", "Investment in Rajiv Gandhi Equity Scheme (Section 80CCG) can not greater than 25,000", True)>
  Public Sub YearSetsCaptionCapAndLinks(ByVal pIntYear As Integer, ByVal pStrCaption As String, ByVal pStrCap As String, ByVal pStrRefusal As String, ByVal pblnLinks As Boolean)
    RunProgram(pIntYear, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      Assert.AreEqual(pStrCaption, frm.lblSec80CCF.Text)
      Assert.AreEqual(pblnLinks, frm.lnkHRALandlord.Visible)
      Assert.AreEqual(pblnLinks, frm.lnkHPInterest.Visible)
      FillSalary(frm, 1)
      ' The string cap plus 1 is added as a number, so the box gets one more than the cap, for
      ' example 20001.
      frm.txtSec80CCF.Text = pStrCap + 1
      Assert.AreEqual(pStrRefusal, MessageOf(AddressOf frm.cmdOK.PerformClick))
      frm.txtSec80CCF.Text = pStrCap
      ' A value exactly at the cap passes with no message.
      Assert.AreEqual("", MessageOf(AddressOf frm.cmdOK.PerformClick))
    End Sub))
  End Sub

  <Test> Public Sub CancelChangesNothing()
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, 0, Sub(frm)
        frm.txtTotalSalary.Text = "700000"
        frm.cmdCancel.PerformClick()
      End Sub)
      ' Cancel leaves both the row and the record at the loaded 600000.
      Assert.AreEqual("600000", frmCR2.lvwSD.Items(0).SubItems(7).Text)
      Assert.AreEqual(600000, objBatch.CompanySettings.SalaryCollection(1).TotalSalary)
    End Sub)
    ' The batch file still matches the sample text exactly, so nothing was saved.
    Assert.AreEqual(IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "SampleBatch.xml")), IO.File.ReadAllText(BatchFile))
  End Sub

  ''' <summary>
  ''' Enter moves on from the employee to the From date, whose text is selected on entry; a date
  ''' that does not exist is refused when the box is left; only the other-income box takes a minus.
  ''' </summary>
  <Test> Public Sub TypingAids()
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      Dim e As New ComponentModel.CancelEventArgs
      frm.mskFromDate.Text = "31/02/2016"
      frm.cmbEmployee.Focus()
      ' Enter is consumed and moves the focus on, as Tab would.
      Assert.IsTrue(Raise(frm.cmbEmployee, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter))).Handled)
      Assert.IsTrue(frm.mskFromDate.Focused)
      ' Entering the date box selects its whole 10-character text.
      Assert.AreEqual(10, frm.mskFromDate.SelectionLength)
      ' 31 February does not exist, so validating the box shows the date message and sets Cancel
      ' to keep the focus there.
      Assert.AreEqual("Enter a valid date as dd/mm/yyyy", MessageOf(Sub() Raise(frm.mskFromDate, "OnValidating", e)))
      Assert.IsTrue(e.Cancel)
      frm.mskFromDate.Text = ""
      ' The total salary box refuses a minus sign, the other-income box takes one, and a letter is
      ' refused by the number pattern.
      Assert.IsTrue(Raise(frm.txtTotalSalary, "OnKeyPress", New KeyPressEventArgs("-")).Handled)
      Assert.IsFalse(Raise(frm.txtTotalOtherIncome, "OnKeyPress", New KeyPressEventArgs("-")).Handled)
      Assert.IsTrue(Raise(frm.txtTotalOtherIncome, "OnKeyPress", New KeyPressEventArgs("a")).Handled)
      frm.cmdCancel.PerformClick()
    End Sub))
  End Sub
End Class
