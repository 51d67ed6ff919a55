''' <summary>
''' The rent and lender dialogs, opened by the salary form's links for a year after 201516.
''' </summary>
Public Class DialogTests
  ''' <summary>
  ''' A correction made only in the rent dialog marks the record updated and shows again after a
  ''' restart; a yes without the landlord's PAN is refused and keeps the dialog open.
  ''' </summary>
  <Test> Public Sub RentLinkKeepsTheLandlord()
    RunProgram(201617, Sub(frmCR2)
      OpenSalary(frmCR2, 0, Sub(frm)
        OpenDialog(frm.lnkHRALandlord, Sub(dlg)
          Assert.IsTrue(dlg.optNo.Checked)
          dlg.optYes.Checked = True
          dlg.txtName.Text = "Kamala Iyer"
          Assert.AreEqual("Enter PAN of Landlord", MessageOf(AddressOf dlg.cmdOK.PerformClick))
          Assert.IsTrue(dlg.Visible)
          dlg.txtPAN.Text = "AAAPI1234C"
          dlg.cmdOK.PerformClick()
        End Sub)
        frm.cmdOK.PerformClick()
      End Sub)
      Assert.AreEqual(1, frmCR2.lvwSD.Items(0).ImageIndex)
    End Sub)
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, 0, Sub(frm)
      OpenDialog(frm.lnkHRALandlord, Sub(dlg)
        Assert.AreEqual({True, "AAAPI1234C", "Kamala Iyer"}, {dlg.optYes.Checked, dlg.txtPAN.Text, dlg.txtName.Text})
        dlg.cmdCancel.PerformClick()
      End Sub)
      frm.cmdCancel.PerformClick()
    End Sub), pblnRestart:=True)
  End Sub

  ''' <summary>
  ''' The lender dialog's answer is saved with a new record and shows again after a restart; its
  ''' Cancel keeps what was there.
  ''' </summary>
  <Test> Public Sub InterestLinkKeepsTheLender()
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, -1, Sub(frm)
      FillSalary(frm, 1)
      OpenDialog(frm.lnkHPInterest, Sub(dlg)
        Assert.AreEqual("PAN of Lender", dlg.lblPAN.Text)
        dlg.optYes.Checked = True
        dlg.txtPAN.Text = "AABCH1234D"
        dlg.txtName.Text = "Home Finance Ltd"
        dlg.cmdOK.PerformClick()
      End Sub)
      frm.cmdOK.PerformClick()
    End Sub))
    RunProgram(201617, Sub(frmCR2) OpenSalary(frmCR2, 2, Sub(frm)
      OpenDialog(frm.lnkHPInterest, Sub(dlg)
        Assert.AreEqual({True, "AABCH1234D", "Home Finance Ltd"}, {dlg.optYes.Checked, dlg.txtPAN.Text, dlg.txtName.Text})
        dlg.optNo.Checked = True
        dlg.cmdCancel.PerformClick()
      End Sub)
      Assert.IsTrue(frm.objSalary.InterestToLender)
      frm.cmdCancel.PerformClick()
    End Sub), pblnRestart:=True)
  End Sub

  ''' <summary>
  ''' Clicks the link and runs pAction on the dialog it opens.
  ''' </summary>
  Private Sub OpenDialog(ByVal lnk As LinkLabel, ByVal pAction As Action(Of Frm_Salary_HRALandlord))
    WhenModal(pAction)
    Raise(lnk, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(lnk.Links(0)))
  End Sub
End Class
