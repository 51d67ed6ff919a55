''' <summary>
''' Asks whether the aggregate rent payment exceeds one lakh during the previous year and, when it
''' does, the landlord's PAN and name. It shows and, on OK, stores them on the owner's objSalary.
''' </summary>
Public Class Frm_Salary_HRALandlord
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' The owning Frm_Salary's record, set on load.
  ''' </summary>
  Protected objSalary As Cls_Salary

#Region " Form Load "
  Private Sub Frm_Salary_HRALandlord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      objSalary = CType(Owner, Frm_Salary).objSalary
      Call s_GetDetails()
      optNo.Checked = Not optYes.Checked
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Protected Overridable Sub s_GetDetails()
    optYes.Checked = objSalary.RentExceedsLakh
    txtPAN.Text = objSalary.LandlordPAN
    txtName.Text = objSalary.LandlordName
  End Sub

  ''' <summary>
  ''' The details are kept only with a yes.
  ''' </summary>
  Protected Overridable Sub s_SetDetails()
    objSalary.RentExceedsLakh = optYes.Checked
    objSalary.LandlordPAN = If(optYes.Checked, txtPAN.Text, "")
    objSalary.LandlordName = If(optYes.Checked, txtName.Text, "")
  End Sub
#End Region

#Region " User Interface Validation "
  Private Sub optYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optYes.CheckedChanged, optNo.CheckedChanged
    txtPAN.Enabled = optYes.Checked
    txtName.Enabled = optYes.Checked
  End Sub
#End Region

#Region " Command Buttons "
  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Try
      ' A yes needs both details; the message names the box from its caption.
      If optYes.Checked AndAlso txtPAN.Text.Trim = "" Then
        CM_ErrorMessage("Enter " & lblPAN.Text, txtPAN, "", "")
        Exit Sub
      End If
      If optYes.Checked AndAlso txtName.Text.Trim = "" Then
        CM_ErrorMessage("Enter " & lblName.Text, txtName, "", "")
        Exit Sub
      End If
      Call s_SetDetails()
      Close()
    Catch ex As Exception
      ShowError(ex)
    End Try
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Close()
  End Sub
#End Region
End Class
