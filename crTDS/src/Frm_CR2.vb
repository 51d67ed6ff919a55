''' <summary>
''' The batch's salary records, one row each, with the record count and the total TDS. Add and
''' Edit open Frm_Salary, which updates the rows and totals itself.
''' </summary>
Public Class Frm_CR2
  Inherits System.Windows.Forms.Form

#Region " Form Load "
  Private Sub Frm_CR2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      ' Columns in the order s_SetLvwItem fills a row: Sr. No. and its 16 sub-items.
      For Each strColumn As String In New String() {"Sr. No.", "PAN", "PAN Ref. No.", "Name", "Category", "From Date",
          "To Date", "Total Salary", "Section 16", "Income Chargeable", "Other Income", "Gross Income", "Chapter VI-A",
          "Total Taxable Income", "Net Tax Payable", "Total TDS", "Shortfall/Excess"}
        lvwSD.Columns.Add(strColumn, 90)
      Next
      ' Blank images hold the marks' places: 0 new, 1 updated.
      lvwSD.SmallImageList = New ImageList
      lvwSD.SmallImageList.Images.Add(New Drawing.Bitmap(16, 16))
      lvwSD.SmallImageList.Images.Add(New Drawing.Bitmap(16, 16))

      For Each oSalary As Cls_Salary In objBatch.CompanySettings.SalaryCollection
        With oSalary
          lvwSD.Items.Add(New ListViewItem(New String() {.SalarySNo, .Employee.PAN, .Employee.GetPANRefNo(False), .Employee.Name,
            .Employee.GetCategoryStr(), .FromDate, .ToDate, .TotalSalary, .Section16_2 + .Section16_3, .IncomeChargeable,
            .TotalOtherIncome, .TotalGrossIncome, .Sec80CCE + .Sec80CCF + .SecOther, .TotalTaxableIncome,
            .NetIncomeTaxPayble, .TotalTDS, .TDSDifference}, .ImageIndex))
        End With
      Next
      lblTotalSalaryRecords.Text = "Total Deductions : " & objBatch.CompanySettings.SalaryCollection.Count
      lblTotalSalaryAmount.Text = "Total TDS Amount : " & Format(objBatch.CompanySettings.GetSalaryAmountWoDelete(), "00.00")
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub
#End Region

#Region " Command Buttons "
  Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
    Call s_ShowSalary(enumMode.AddNew, 0)
  End Sub

  ''' <summary>
  ''' Rows stand in SalaryCollection's order, so the selected row's position is the record's.
  ''' </summary>
  Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
    If lvwSD.SelectedItems.Count = 0 Then Exit Sub
    Dim intSIndex As Integer = lvwSD.SelectedItems(0).Index + 1
    If CType(objBatch.CompanySettings.SalaryCollection.Item(intSIndex), Cls_Salary).SalaryMode = Cls_Salary.enumSalaryMode.NewSalary Then
      Call s_ShowSalary(enumMode.EditNew, intSIndex)
    Else
      Call s_ShowSalary(enumMode.Update, intSIndex)
    End If
  End Sub

  Private Sub s_ShowSalary(ByVal penmMode As enumMode, ByVal pIntSIndex As Integer)
    Try
      Dim frmSalary As New Frm_Salary
      frmSalary.penmMode = penmMode
      frmSalary.pIntSIndex = pIntSIndex
      frmSalary.Owner = Me
      frmSalary.StartPosition = FormStartPosition.CenterParent
      frmSalary.ShowDialog()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub
#End Region
End Class
