''' <summary>
''' Lets the user enter or edit one employee's salary and tax figures as a single record in the
''' company's SalaryCollection. The caller sets penmMode and, for edits, pIntSIndex before showing
''' the form. Load fills the employee list and either starts a blank record or copies an existing
''' one into the controls. TextChanged handlers then recompute each derived label in a chain, from
''' Section 16 deductions through taxable income, total tax, net tax payable and TDS difference. OK
''' runs f_ValidateDetails, then f_SetDetails to write the controls into objSalary, then
''' s_SetLvwItem to refresh the owning Frm_CR2 list view, and finally WriteXML.
''' </summary>
Public Class Frm_Salary
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' Chosen by the caller before the form loads. It selects the AddNew, EditNew or Update branch in
  ''' Load, f_SetDetails and s_SetLvwItem.
  ''' </summary>
  Public penmMode As enumMode
  ''' <summary>
  ''' Position of the record being edited in SalaryCollection. It is read only in the EditNew and
  ''' Update modes.
  ''' </summary>
  Public pIntSIndex As Long
  ''' <summary>
  ''' The record bound to the form: a fresh Cls_Salary for AddNew, or the collection item fetched by
  ''' f_GetDetails for edits.
  ''' </summary>
  Public objSalary As Cls_Salary
  ''' <summary>
  ''' In Update mode this holds the record at the same index in objOBatch's collection. s_SetLvwItem
  ''' compares it with the edited values to decide the record's SalaryMode.
  ''' </summary>
  Dim objOSalary As Cls_Salary

#Region " Form Load "
  ''' <summary>
  ''' Builds the employee picker, prepares objSalary for the current mode, and adjusts
  ''' year-dependent labels and links. Any exception is reported through ShowError, so the form can
  ''' still open partly filled.
  ''' </summary>
  Private Sub Frm_Salary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Dim I As Integer
      Dim objCol As New ArrayList
      With cmbEmployee
        ' The combo value is the 1-based position of each deductee in DeducteeCollection. The same
        ' number is later stored as DeducteeID, passed to GetDeductee and compared against
        ' existing salary records.
        For I = 1 To objBatch.CompanySettings.DeducteeCollection.Count
          objCol.Add(New myList(objBatch.CompanySettings.DeducteeCollection.Item(I).Name, I))
        Next I
        ' Binding the list can select its first entry, which raises SelectedIndexChanged and fills
        ' PAN and category before any mode-specific loading runs.
        .DataSource = objCol
        .DisplayMember = "Item"
        .ValueMember = "Value"
      End With

      ' A new record is always created first, and for AddNew its SalarySNo is only shown here. The
      ' edit branches replace this object with the stored one inside f_GetDetails.
      objSalary = New Cls_Salary

      Select Case penmMode
        Case enumMode.AddNew
          lblSalarySNo.Text = objSalary.SalarySNo
        Case enumMode.EditNew
          Call f_GetDetails()
        Case enumMode.Update
          Call f_GetDetails()
          ' Taken after f_GetDetails so that objSalary and objOSalary refer to the same position
          ' in their two collections.
          objOSalary = objOBatch.CompanySettings.SalaryCollection.Item(pIntSIndex)
      End Select

      ' Years at or below 201112 use one label for the second deduction box and later years use
      ' another. f_ValidateDetails applies a matching limit of 20,000 or 25,000.
      If gb_intFinancialYear <= 201112 Then
        lblSec80CCF.Text = "(ii) Investment in Infra Bonds (Section 80CCF)"
      Else
        lblSec80CCF.Text = "(ii) Investment in Rajiv Gandhi Equity Scheme (Section 80CCG)"
      End If

      ' The landlord and housing-interest links appear only when gb_intFinancialYear is greater
      ' than 201516.
      If gb_intFinancialYear <= 201516 Then
        lnkHRALandlord.Visible = False
        lnkHPInterest.Visible = False
      Else
        lnkHRALandlord.Visible = True
        lnkHPInterest.Visible = True
      End If
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub
#End Region

#Region " Command Buttons "
  ''' <summary>
  ''' Saves only when validation passes. The form closes only if validate, set, list-view update and
  ''' WriteXML all finish without throwing; on an exception it stays open after the error is shown.
  ''' </summary>
  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Try
      ' Validation reports its own message and focuses the control at fault, so a failed check
      ' just leaves the form open for correction.
      If Not f_ValidateDetails() Then Exit Sub
      Cursor = Cursors.WaitCursor
      ' f_SetDetails either returns True or rethrows, so in practice this branch always runs when
      ' no exception occurs.
      If f_SetDetails() Then
        Call s_SetLvwItem()
        WriteXML()
      End If
      Cursor = Cursors.Default
      Close()
    Catch ex As Exception
      Cursor = Cursors.Default
      ShowError(ex)
    End Try
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Close()
  End Sub
#End Region

#Region " User Interface Validation "
  ''' <summary>
  ''' Shows the PAN and category of the newly picked employee, looking the deductee up by the
  ''' combo's position value.
  ''' </summary>
  Private Sub cmbEmployee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmployee.SelectedIndexChanged
    Try
      ' The event can fire with no selection, for example while the list is being rebound, and the
      ' cast below would fail in that case.
      If cmbEmployee.SelectedIndex = -1 Then Exit Sub

      Dim objDeductee As Cls_Deductee
      objDeductee = objBatch.CompanySettings.GetDeductee(CType(cmbEmployee.SelectedItem, myList).Value)
      lblPAN.Text = objDeductee.PAN
      lblCategory.Text = objDeductee.GetCategoryStr()
      objDeductee = Nothing
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub cmbEmployee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbEmployee.KeyPress
    CM_KeyPress(e, enum_keyType.KeyTab)
  End Sub

  Private Sub mskFromDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskFromDate.GotFocus
    CM_SelectControlText(mskFromDate)
  End Sub

  Private Sub mskFromDate_KeyPressEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskFromDate.KeyPress
    CM_KeyPress(e, enum_keyType.KeyTab)
  End Sub

  ''' <summary>
  ''' Setting e.Cancel keeps focus in the date box until CM_IsValidDate accepts the entry. The From
  ''' and To handlers differ only in the second flag passed to the helper.
  ''' </summary>
  Private Sub mskFromDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskFromDate.Validating
    If Not CM_IsValidDate(mskFromDate, True, False, True, False) Then
      e.Cancel = True
    End If
  End Sub

  Private Sub mskToDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskToDate.GotFocus
    CM_SelectControlText(mskToDate)
  End Sub

  Private Sub mskToDate_KeyPressEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskToDate.KeyPress
    CM_KeyPress(e, enum_keyType.KeyTab)
  End Sub

  Private Sub mskToDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskToDate.Validating
    If Not CM_IsValidDate(mskToDate, False, False, True, False) Then
      e.Cancel = True
    End If
  End Sub

  Private Sub txtTotalSalary_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSalary.GotFocus
    CM_SelectControlText(txtTotalSalary)
  End Sub

  Private Sub txtTotalSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalSalary.KeyPress
    CM_IsFloatingPoint(txtTotalSalary, e, 15, 2, False)
  End Sub

  Private Sub txtSection16_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection16_2.GotFocus
    CM_SelectControlText(txtSection16_2)
  End Sub

  Private Sub txtSection16_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection16_2.KeyPress
    CM_IsFloatingPoint(txtSection16_2, e, 15, 2, False)
  End Sub

  Private Sub txtSection16_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection16_3.GotFocus
    CM_SelectControlText(txtSection16_3)
  End Sub

  Private Sub txtSection16_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection16_3.KeyPress
    CM_IsFloatingPoint(txtSection16_3, e, 15, 2, False)
  End Sub

  Private Sub txtTotalOtherIncome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherIncome.GotFocus
    CM_SelectControlText(txtTotalOtherIncome)
  End Sub

  ''' <summary>
  ''' Unlike the other amount boxes, this one passes True as the last argument to
  ''' CM_IsFloatingPoint.
  ''' </summary>
  Private Sub txtTotalOtherIncome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalOtherIncome.KeyPress
    CM_IsFloatingPoint(txtTotalOtherIncome, e, 15, 2, True)
  End Sub

  Private Sub txtSec80CCE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec80CCE.GotFocus
    CM_SelectControlText(txtSec80CCE)
  End Sub

  Private Sub txtSec80CCE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSec80CCE.KeyPress
    CM_IsFloatingPoint(txtSec80CCE, e, 15, 2, False)
  End Sub

  Private Sub txtSec80CCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec80CCF.GotFocus
    CM_SelectControlText(txtSec80CCF)
  End Sub

  Private Sub txtSec80CCF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSec80CCF.KeyPress
    CM_IsFloatingPoint(txtSec80CCF, e, 15, 2, False)
  End Sub

  Private Sub txtSecOther_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecOther.GotFocus
    CM_SelectControlText(txtSecOther)
  End Sub

  Private Sub txtSecOther_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecOther.KeyPress
    CM_IsFloatingPoint(txtSecOther, e, 15, 2, False)
  End Sub

  Private Sub txtIncomeTax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeTax.GotFocus
    CM_SelectControlText(txtIncomeTax)
  End Sub

  Private Sub txtIncomeTax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncomeTax.KeyPress
    CM_IsFloatingPoint(txtIncomeTax, e, 15, 2, False)
  End Sub

  Private Sub txtSurcharge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurcharge.GotFocus
    CM_SelectControlText(txtSurcharge)
  End Sub

  Private Sub txtSurcharge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSurcharge.KeyPress
    CM_IsFloatingPoint(txtSurcharge, e, 15, 2, False)
  End Sub

  Private Sub txtEducationCess_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEducationCess.GotFocus
    CM_SelectControlText(txtEducationCess)
  End Sub

  Private Sub txtEducationCess_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEducationCess.KeyPress
    CM_IsFloatingPoint(txtEducationCess, e, 15, 2, False)
  End Sub

  Private Sub txtReliefSec89_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReliefSec89.GotFocus
    CM_SelectControlText(txtReliefSec89)
  End Sub

  Private Sub txtReliefSec89_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReliefSec89.KeyPress
    CM_IsFloatingPoint(txtReliefSec89, e, 15, 2, False)
  End Sub

  Private Sub txtCurTaxableIncome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurTaxableIncome.GotFocus
    CM_SelectControlText(txtCurTaxableIncome)
  End Sub

  Private Sub txtCurTaxableIncome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurTaxableIncome.KeyPress
    CM_IsFloatingPoint(txtCurTaxableIncome, e, 15, 2, False)
  End Sub

  Private Sub txtPrevTaxableIncome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrevTaxableIncome.GotFocus
    CM_SelectControlText(txtPrevTaxableIncome)
  End Sub

  Private Sub txtPrevTaxableIncome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrevTaxableIncome.KeyPress
    CM_IsFloatingPoint(txtPrevTaxableIncome, e, 15, 2, False)
  End Sub

  Private Sub txtCurTDS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurTDS.GotFocus
    CM_SelectControlText(txtCurTDS)
  End Sub

  Private Sub txtCurTDS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurTDS.KeyPress
    CM_IsFloatingPoint(txtCurTDS, e, 15, 2, False)
  End Sub

  Private Sub txtPrevTDS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrevTDS.GotFocus
    CM_SelectControlText(txtPrevTDS)
  End Sub

  Private Sub txtPrevTDS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrevTDS.KeyPress
    CM_IsFloatingPoint(txtPrevTDS, e, 15, 2, False)
  End Sub
#End Region

#Region " Validate "
  ''' <summary>
  ''' Runs the checks in a fixed order and stops at the first failure, showing its message, so later
  ''' rules are reached only once earlier ones pass. Because several checks read derived labels, the
  ''' TextChanged chain must already have updated them.
  ''' </summary>
  Private Function f_ValidateDetails() As Boolean
    Try
      f_ValidateDetails = True

      ' An unselected employee is caught first, since the duplicate check below compares against
      ' SelectedValue.
      If cmbEmployee.SelectedIndex = -1 Then
        CM_ErrorMessage("Select Employee", cmbEmployee, "", "")
        f_ValidateDetails = False
        Exit Function
      End If

      Select Case penmMode
        Case enumMode.AddNew
          ' A new record is rejected if any existing salary record already uses the selected
          ' deductee. For example, if deductee 3 already has a record, choosing deductee 3 again
          ' fails here.
          For Each oSalary As Cls_Salary In objBatch.CompanySettings.SalaryCollection
            If cmbEmployee.SelectedValue = oSalary.DeducteeID Then
              CM_ErrorMessage("Salary Details for selected employee is already entered", cmbEmployee, "", "")
              f_ValidateDetails = False
              Exit Function
            End If
          Next

        Case Else
          ' In edit modes objSalary still holds its stored values, because f_SetDetails has not
          ' run yet. Records with the same stored DeducteeID are skipped, so keeping the current
          ' employee passes while switching to one that already has a record fails.
          For Each oSalary As Cls_Salary In objBatch.CompanySettings.SalaryCollection
            If oSalary.DeducteeID <> objSalary.DeducteeID Then
              If cmbEmployee.SelectedValue = oSalary.DeducteeID Then
                CM_ErrorMessage("Salary Details for selected employee is already entered", cmbEmployee, "", "")
                f_ValidateDetails = False
                Exit Function
              End If
            End If
          Next
      End Select

      ' GetClipText is used to test for an empty entry in the masked date boxes before CDate is
      ' attempted below.
      If GetClipText(mskFromDate) = "" Then
        CM_ErrorMessage("Select From date", mskFromDate, "", "")
        f_ValidateDetails = False
        Exit Function
      End If

      If GetClipText(mskToDate) = "" Then
        CM_ErrorMessage("Select To date", mskToDate, "", "")
        f_ValidateDetails = False
        Exit Function
      End If

      ' A negative day count means the To date falls before the From date. Equal dates give 0 and
      ' are accepted.
      If DateDiff(DateInterval.Day, CDate(mskFromDate.Text), CDate(mskToDate.Text)) < 0 Then
        CM_ErrorMessage("From Date should be less than the To Date", mskToDate, "", "")
        f_ValidateDetails = False
        Exit Function
      End If

      ' Salary must cover the Section 16 total. For example, salary 4000 with deductions of 4500
      ' is rejected, which also keeps Income Chargeable from going negative through this path.
      If Val(txtTotalSalary.Text) < Val(lblSection16.Text) Then
        CM_ErrorMessage("Total amount of salary [Point # 1.] should be greater than the total deduction under Section 16 [Point # 2.]", txtTotalSalary, "", "")
        f_ValidateDetails = False
        Exit Function
      End If

      ' The upper limit on the second deduction box depends on the year, matching the label chosen
      ' in Load.
      If gb_intFinancialYear <= 201112 Then
        If Val(txtSec80CCF.Text) > 20000 Then
          MessageBox.Show("Investment in Infra Bonds (Section 80CCF) can not greater than 20,000", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          f_ValidateDetails = False
          txtSec80CCF.Focus()
          Exit Function
        End If
      Else
        If Val(txtSec80CCF.Text) > 25000 Then
          MessageBox.Show("Investment in Rajiv Gandhi Equity Scheme (Section 80CCG) can not greater than 25,000", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          f_ValidateDetails = False
          txtSec80CCF.Focus()
          Exit Function
        End If
      End If

      If Val(lblIncomeChargeable.Text) < 0 Then
        MessageBox.Show("Income Chargeable cannot be negative", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      If Val(lblTotalGrossIncome.Text) < 0 Then
        MessageBox.Show("Total Gross Income cannot be negative", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      ' The sum is rounded to two decimals before comparing, because lblTotalTaxableIncome holds a
      ' "0.00" string. For example, 1000.005 + 0 formats to 1000.01 and must equal Val("1000.01").
      If Val(Format(Val(txtCurTaxableIncome.Text) + Val(txtPrevTaxableIncome.Text), "0.00")) <> Val(lblTotalTaxableIncome.Text) Then
        MessageBox.Show("Total Taxable Income must be equal Taxable Income of Current Employer and Previous Employer.", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      If Val(lblTotalTaxableIncome.Text) < 0 Then
        MessageBox.Show("Total Taxable Income cannot be negative", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      If Val(lblNetTaxPayable.Text) < 0 Then
        MessageBox.Show("Net Tax payable cannot be negative", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      ' Surcharge, education cess and net tax payable are each capped at the total taxable income.
      If Val(txtSurcharge.Text) > Val(lblTotalTaxableIncome.Text) Then
        MessageBox.Show("Surcharge must be less than Total Taxable Income", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        txtSurcharge.Focus()
        Exit Function
      End If

      If Val(txtEducationCess.Text) > Val(lblTotalTaxableIncome.Text) Then
        MessageBox.Show("Education Cess must be less than Total Taxable Income", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        txtEducationCess.Focus()
        Exit Function
      End If

      If Val(lblNetTaxPayable.Text) > Val(lblTotalTaxableIncome.Text) Then
        MessageBox.Show("Net Tax payable must be less than Total Taxable Income", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
        Exit Function
      End If

      ' This is the last check. On failure it sets False without Exit Function, and since nothing
      ' follows, the result is the same.
      If Val(Format(Val(txtCurTDS.Text) + Val(txtPrevTDS.Text), "0.00")) <> Val(lblTotalTDS.Text) Then
        MessageBox.Show("Total TDS must be equal TDS of Current Employer and Previous Employer.", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        f_ValidateDetails = False
      End If
    Catch ex As Exception
      ' Sets False before rethrowing; cmdOK_Click's handler then shows the error and leaves the
      ' form open.
      f_ValidateDetails = False
      Throw
    End Try
  End Function
#End Region

#Region " Member Function of Frm_Salary.vb"
#Region " Get Existing Details "
  ''' <summary>
  ''' Loads the record at pIntSIndex from the live batch into objSalary and copies every field into
  ''' the matching control. Assigning the text boxes fires their TextChanged handlers, which
  ''' recompute the derived labels, and the stored label values written later in the block overwrite
  ''' some of those results.
  ''' </summary>
  Private Function f_GetDetails() As Boolean
    Try
      f_GetDetails = True

      ' Replaces the blank record created in Load, so later edits and f_SetDetails act on this
      ' collection item.
      objSalary = objBatch.CompanySettings.SalaryCollection.Item(pIntSIndex)
      With objSalary
        lblSalarySNo.Text = .SalarySNo
        ' CM_GetListIndex converts the stored DeducteeID back into a combo position. Setting
        ' SelectedIndex fires SelectedIndexChanged, and PAN and category are then set again from
        ' the record's own Employee.
        cmbEmployee.SelectedIndex = CM_GetListIndex(cmbEmployee, .DeducteeID)
        lblPAN.Text = .Employee.PAN
        lblCategory.Text = .Employee.GetCategoryStr
        mskFromDate.Text = .FromDate
        mskToDate.Text = .ToDate
        txtTotalSalary.Text = .TotalSalary
        txtSection16_2.Text = .Section16_2
        txtSection16_3.Text = .Section16_3
        txtTotalOtherIncome.Text = .TotalOtherIncome
        lblIncomeChargeable.Text = .IncomeChargeable
        lblTotalGrossIncome.Text = .TotalGrossIncome
        txtSec80CCE.Text = .Sec80CCE
        txtSec80CCF.Text = .Sec80CCF
        txtSecOther.Text = .SecOther
        txtCurTaxableIncome.Text = .CurTaxableIncome
        txtPrevTaxableIncome.Text = .PrevTaxableIncome
        lblTotalTaxableIncome.Text = .TotalTaxableIncome
        txtIncomeTax.Text = .IncomeTax
        txtSurcharge.Text = .Surcharge
        txtEducationCess.Text = .EducationCess
        txtReliefSec89.Text = .ReliefSec89
        lblNetTaxPayable.Text = .NetIncomeTaxPayble
        txtCurTDS.Text = .CurTDS
        txtPrevTDS.Text = .PrevTDS
        lblTotalTDS.Text = .TotalTDS
        lblTDSDifference.Text = .TDSDifference
      End With
    Catch ex As Exception
      f_GetDetails = False
      Throw
    End Try
  End Function
#End Region
#Region " Set Details "
  ''' <summary>
  ''' Copies every control value into objSalary, using Val so that a blank box becomes 0. Only
  ''' AddNew inserts the record into the collection; the edit modes change the object fetched by
  ''' f_GetDetails and add nothing here.
  ''' </summary>
  Private Function f_SetDetails() As Boolean
    Try
      f_SetDetails = True

      With objSalary
        ' For AddNew this takes the number shown in Load, but the AddNew branch below replaces it
        ' with the next free number.
        .SalarySNo = CInt(lblSalarySNo.Text)
        .DeducteeID = CInt(cmbEmployee.SelectedValue)
        ' Employee is looked up again from the chosen position, so PAN, name and category follow
        ' the current combo selection.
        .Employee = objBatch.CompanySettings.GetDeductee(.DeducteeID)
        .FromDate = mskFromDate.Text
        .ToDate = mskToDate.Text
        .TotalSalary = Val(txtTotalSalary.Text)
        .Section16_2 = Val(txtSection16_2.Text)
        .Section16_3 = Val(txtSection16_3.Text)
        .TotalOtherIncome = Val(txtTotalOtherIncome.Text)
        .IncomeChargeable = Val(lblIncomeChargeable.Text)
        .TotalGrossIncome = Val(lblTotalGrossIncome.Text)
        .Sec80CCE = Val(txtSec80CCE.Text)
        .Sec80CCF = Val(txtSec80CCF.Text)
        .SecOther = Val(txtSecOther.Text)
        .CurTaxableIncome = Val(txtCurTaxableIncome.Text)
        .PrevTaxableIncome = Val(txtPrevTaxableIncome.Text)
        .TotalTaxableIncome = Val(lblTotalTaxableIncome.Text)
        .IncomeTax = Val(txtIncomeTax.Text)
        .Surcharge = Val(txtSurcharge.Text)
        .EducationCess = Val(txtEducationCess.Text)
        .ReliefSec89 = Val(txtReliefSec89.Text)
        .NetIncomeTaxPayble = Val(lblNetTaxPayable.Text)
        .CurTDS = Val(txtCurTDS.Text)
        .PrevTDS = Val(txtPrevTDS.Text)
        .TotalTDS = Val(lblTotalTDS.Text)
        .TDSDifference = Val(lblTDSDifference.Text)

        Select Case penmMode
          Case enumMode.AddNew
            ' The next serial number is one above the highest in use. For example, with records
            ' numbered 1, 2 and 5, the new record gets 6.
            .SalarySNo = objBatch.CompanySettings.GetMaxSalarySNo() + 1
            .SalaryMode = Cls_Salary.enumSalaryMode.NewSalary
            .ImageIndex = 0
            objBatch.CompanySettings.AddSalary(objSalary)

          Case enumMode.Update
        End Select
      End With
    Catch ex As Exception
      f_SetDetails = False
      Throw
    End Try
  End Function
#End Region

#Region " Set Listview Item "
  ''' <summary>
  ''' Mirrors objSalary into the owner's lvwSD list and refreshes its total labels. It expects Owner
  ''' to be a Frm_CR2, and in the edit modes it expects that list to have a selected row.
  ''' </summary>
  Private Sub s_SetLvwItem()
    Dim lvwItem As ListViewItem
    Try
      Select Case penmMode
        Case enumMode.AddNew
          ' The serial number becomes the item text, or column 0. The subitems added later fill
          ' columns 1 to 16 in the same order that the edit branch addresses by index.
          lvwItem = CType(Owner, Frm_CR2).lvwSD.Items.Add(objSalary.SalarySNo)
          objSalary.ImageIndex = 0
          lvwItem.ImageIndex = 0

        Case enumMode.EditNew
          ' EditNew reuses the selected row and leaves SalaryMode and the image unchanged.
          lvwItem = CType(Owner, Frm_CR2).lvwSD.SelectedItems(0)

        Case enumMode.Update
          lvwItem = CType(Owner, Frm_CR2).lvwSD.SelectedItems(0)

          ' In Update mode the record is compared with the copy from objOBatch. A changed record
          ' is marked OnlyPanUpdate if IsOnlyPANUpdate holds and UpdateSalary otherwise, and it is
          ' flagged with image 1.
          If Not objSalary.CompareObject(objOSalary) Then
            If objSalary.IsOnlyPANUpdate(objOSalary) Then
              objSalary.SalaryMode = Cls_Salary.enumSalaryMode.OnlyPanUpdate
            Else
              objSalary.SalaryMode = Cls_Salary.enumSalaryMode.UpdateSalary
            End If
            objSalary.UpdationIndicator = True
            objSalary.ImageIndex = 1
            lvwItem.ImageIndex = 1
          ElseIf objSalary.ProgramUpdate = True Then
            objSalary.SalaryMode = Cls_Salary.enumSalaryMode.UpdateSalary
            objSalary.UpdationIndicator = True
            objSalary.ImageIndex = 1
            lvwItem.ImageIndex = 1
          Else
            ' With no change and no ProgramUpdate, the record reverts to ExistSalary and its image
            ' is cleared with -1.
            objSalary.SalaryMode = Cls_Salary.enumSalaryMode.ExistSalary
            objSalary.UpdationIndicator = False
            objSalary.ImageIndex = -1
            lvwItem.ImageIndex = -1
          End If
      End Select

      ' A new row receives its subitems by appending them, while an existing row has subitems 1 to
      ' 16 overwritten in place. Both paths show the Section 16 sum in one column and the three
      ' Chapter VI-A amounts summed in another.
      Select Case penmMode
        Case enumMode.AddNew
          With objSalary
            lvwItem.Tag = .SalaryID
            lvwItem.SubItems.Add(.Employee.PAN)
            lvwItem.SubItems.Add(.Employee.GetPANRefNo(False))
            lvwItem.SubItems.Add(.Employee.Name)
            lvwItem.SubItems.Add(.Employee.GetCategoryStr())
            lvwItem.SubItems.Add(.FromDate)
            lvwItem.SubItems.Add(.ToDate)
            lvwItem.SubItems.Add(.TotalSalary)
            lvwItem.SubItems.Add(.Section16_2 + .Section16_3)
            lvwItem.SubItems.Add(.IncomeChargeable)
            lvwItem.SubItems.Add(.TotalOtherIncome)
            lvwItem.SubItems.Add(.TotalGrossIncome)
            lvwItem.SubItems.Add(.Sec80CCE + .Sec80CCF + .SecOther)
            lvwItem.SubItems.Add(.TotalTaxableIncome)
            lvwItem.SubItems.Add(.NetIncomeTaxPayble)
            lvwItem.SubItems.Add(.TotalTDS)
            lvwItem.SubItems.Add(.TDSDifference)
          End With
        Case Else  'Edit Mode
          With objSalary
            lvwItem.Tag = .SalaryID
            lvwItem.SubItems(1).Text = .Employee.PAN
            lvwItem.SubItems(2).Text = .Employee.GetPANRefNo(False)
            lvwItem.SubItems(3).Text = .Employee.Name
            lvwItem.SubItems(4).Text = .Employee.GetCategoryStr()
            lvwItem.SubItems(5).Text = .FromDate
            lvwItem.SubItems(6).Text = .ToDate
            lvwItem.SubItems(7).Text = .TotalSalary
            lvwItem.SubItems(8).Text = .Section16_2 + .Section16_3
            lvwItem.SubItems(9).Text = .IncomeChargeable
            lvwItem.SubItems(10).Text = .TotalOtherIncome
            lvwItem.SubItems(11).Text = .TotalGrossIncome
            lvwItem.SubItems(12).Text = .Sec80CCE + .Sec80CCF + .SecOther
            lvwItem.SubItems(13).Text = .TotalTaxableIncome
            lvwItem.SubItems(14).Text = .NetIncomeTaxPayble
            lvwItem.SubItems(15).Text = .TotalTDS
            lvwItem.SubItems(16).Text = .TDSDifference
          End With
      End Select
      ' The totals are recomputed from the whole collection after every save rather than adjusted
      ' by the change. The amount uses the format "00.00", so 5.5 shows as 05.50.
      CType(Owner, Frm_CR2).lblTotalSalaryRecords.Text = "Total Deductions : " & objBatch.CompanySettings.SalaryCollection.Count
      CType(Owner, Frm_CR2).lblTotalSalaryAmount.Text = "Total TDS Amount : " & Format(objBatch.CompanySettings.GetSalaryAmountWoDelete(), "00.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region
#End Region

#Region "Frm_Salary Control Validation"

#Region " Section 16 "
  ''' <summary>
  ''' Either Section 16 box starts the recalculation chain: lblSection16 changes, which triggers
  ''' Calc_IncomeChargeable, and so on down to the taxable income.
  ''' </summary>
  Private Sub txtSection16_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection16_2.TextChanged
    Try
      Call Calc_Section16()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtSection16_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection16_3.TextChanged
    Try
      Call Calc_Section16()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sums the two Section 16 boxes, for example 2000 + 2500 = 4500.00. The label's TextChanged then
  ''' recomputes Income Chargeable.
  ''' </summary>
  Private Sub Calc_Section16()
    Try
      lblSection16.Text = Format(Val(txtSection16_2.Text) + Val(txtSection16_3.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " IncomeChargeable "
  Private Sub txtTotalSalary_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSalary.TextChanged
    Try
      Call Calc_IncomeChargeable()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub lblSection16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSection16.TextChanged
    Try
      Call Calc_IncomeChargeable()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Salary minus the Section 16 total, for example 500000 − 4500 = 495500.00. The result can be
  ''' negative here, and f_ValidateDetails rejects that later.
  ''' </summary>
  Private Sub Calc_IncomeChargeable()
    Try
      lblIncomeChargeable.Text = Format(Val(txtTotalSalary.Text) - Val(lblSection16.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " TotalGrossTotalIncome "
  Private Sub lblIncomeChargeable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIncomeChargeable.TextChanged
    Try
      Call Calc_GrossTotalIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtTotalOtherIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherIncome.TextChanged
    Try
      Call Calc_GrossTotalIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Income Chargeable plus other income, for example 495500 + 10000 = 505500.00. Updating this
  ''' label triggers Calc_CurTaxableIncome.
  ''' </summary>
  Private Sub Calc_GrossTotalIncome()
    Try
      lblTotalGrossIncome.Text = Format(Val(lblIncomeChargeable.Text) + Val(txtTotalOtherIncome.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " Deduction U/S 6A Sec80CCE,Sec80CCF,SecOther "
  Private Sub txtSec80CCE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec80CCE.TextChanged
    Try
      Call Calc_Chapter6A()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtSec80CCF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec80CCF.TextChanged
    Try
      Call Calc_Chapter6A()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtSecOther_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecOther.TextChanged
    Try
      Call Calc_Chapter6A()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sums the three deduction boxes into lblChapter6A, for example 150000 + 0 + 0 = 150000.00. That
  ''' label's change recomputes the current taxable income.
  ''' </summary>
  Private Sub Calc_Chapter6A()
    Try
      lblChapter6A.Text = Format(Val(txtSec80CCE.Text) + Val(txtSec80CCF.Text) + Val(txtSecOther.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " Current Taxable Income "
  Private Sub lblTotalGrossIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTotalGrossIncome.TextChanged
    Try
      Call Calc_CurTaxableIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub lblChapter6A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChapter6A.TextChanged
    Try
      Call Calc_CurTaxableIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Writes gross income minus deductions into the editable current-employer box, for example
  ''' 505500 − 150000 = 355500.00. Any value typed there is overwritten whenever gross income or
  ''' deductions change. Unlike most Calc routines, errors are shown here instead of being rethrown.
  ''' </summary>
  Private Sub Calc_CurTaxableIncome()
    Try
      txtCurTaxableIncome.Text = Format(Val(lblTotalGrossIncome.Text) - Val(lblChapter6A.Text), "0.00")
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub
#End Region

#Region " Total Taxable Income "
  Private Sub txtCurTaxableIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurTaxableIncome.TextChanged
    Try
      Call Calc_TotalTaxableIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtPrevTaxableIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrevTaxableIncome.TextChanged
    Try
      Call Calc_TotalTaxableIncome()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Current plus previous employer taxable income, for example 355500 + 0 = 355500.00.
  ''' f_ValidateDetails later checks that this label still equals the same sum.
  ''' </summary>
  Private Sub Calc_TotalTaxableIncome()
    Try
      lblTotalTaxableIncome.Text = Format(Val(txtCurTaxableIncome.Text) + Val(txtPrevTaxableIncome.Text), "0.00")
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub
#End Region

#Region " Total Tax "
  Private Sub txtIncomeTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeTax.TextChanged
    Try
      ' A nonzero income tax resets the cess to 3% rounded down, for example 12345 × 0.03 =
      ' 370.35, giving 370. This overwrites any cess typed earlier, and a tax of 0 leaves the cess
      ' as it was. Setting the cess fires its own TextChanged, so Calc_TotalTax also runs once
      ' from there.
      If Val(txtIncomeTax.Text) <> 0 Then txtEducationCess.Text = CStr(Math.Floor(Val(txtIncomeTax.Text) * 0.03))
      Call Calc_TotalTax()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtSurcharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged
    Try
      Call Calc_TotalTax()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtEducationCess_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEducationCess.TextChanged
    Try
      Call Calc_TotalTax()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Income tax plus surcharge plus cess, for example 12345 + 0 + 370 = 12715.00. Updating
  ''' lblTotalTax triggers the net tax calculation.
  ''' </summary>
  Private Sub Calc_TotalTax()
    Try
      lblTotalTax.Text = Format(Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " Net Tax Payable "
  Private Sub lblTotalTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTotalTax.TextChanged
    Try
      Call Calc_NetTaxPayable()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtReliefSec89_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReliefSec89.TextChanged
    Try
      Call Calc_NetTaxPayable()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Total tax minus the Section 89 relief, for example 12715 − 715 = 12000.00. The change then
  ''' drives the TDS difference.
  ''' </summary>
  Private Sub Calc_NetTaxPayable()
    Try
      lblNetTaxPayable.Text = Format(Val(lblTotalTax.Text) - Val(txtReliefSec89.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " Total TDS "
  Private Sub txtCurTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurTDS.TextChanged
    Try
      Call Calc_TotalTDS()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub txtPrevTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrevTDS.TextChanged
    Try
      Call Calc_TotalTDS()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Current plus previous employer TDS, for example 9000 + 2000 = 11000.00. f_ValidateDetails
  ''' rechecks that this matches the two boxes.
  ''' </summary>
  Private Sub Calc_TotalTDS()
    Try
      lblTotalTDS.Text = Format(Val(txtCurTDS.Text) + Val(txtPrevTDS.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region

#Region " TDS Difference "
  Private Sub lblNetTaxPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNetTaxPayable.TextChanged
    Try
      Call Calc_TDSDifference()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub lblTotalTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTotalTDS.TextChanged
    Try
      Call Calc_TDSDifference()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Net tax payable minus total TDS, for example 12000 − 11000 = 1000.00. A negative result means
  ''' more TDS than tax, and it is saved as entered.
  ''' </summary>
  Private Sub Calc_TDSDifference()
    Try
      lblTDSDifference.Text = Format(Val(lblNetTaxPayable.Text) - Val(lblTotalTDS.Text), "0.00")
    Catch ex As Exception
      Throw
    End Try
  End Sub
#End Region


  ''' <summary>
  ''' Opens the landlord details form modally with this form as owner and disposes it once it
  ''' closes. The link is shown only for years after 201516.
  ''' </summary>
  Private Sub lnkHRALandlord_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHRALandlord.LinkClicked
    Try
      Cursor = Cursors.WaitCursor
      Frm = New Frm_Salary_HRALandlord
      Frm.Owner = Me
      Frm.StartPosition = FormStartPosition.CenterParent
      Frm.ShowDialog()
      Frm.Dispose()
      Frm = Nothing
      Cursor = Cursors.Default
    Catch ex As Exception
      Cursor = Cursors.Default
      ShowError(ex)
    End Try
  End Sub


  ''' <summary>
  ''' Opens the housing-interest form the same way, as a modal child of this form that is disposed
  ''' after it closes.
  ''' </summary>
  Private Sub lnkHPInterest_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHPInterest.LinkClicked
    Try
      Cursor = Cursors.WaitCursor
      Frm = New Frm_Salary_HPInterest
      Frm.Owner = Me
      Frm.StartPosition = FormStartPosition.CenterParent
      Frm.ShowDialog()
      Frm.Dispose()
      Frm = Nothing
      Cursor = Cursors.Default
    Catch ex As Exception
      Cursor = Cursors.Default
      ShowError(ex)
    End Try
  End Sub

#End Region
End Class
