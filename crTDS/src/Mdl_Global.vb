''' <summary>
''' Globals and helpers shared by the forms: the batch being corrected, the financial year, message
''' boxes, key filters and the batch file's XML.
''' </summary>
Public Module Mdl_Global
  Public Enum enumMode
    AddNew
    EditNew
    Update
  End Enum

  Public Enum enum_keyType
    KeyTab
  End Enum

  Public gb_intFinancialYear As Integer
  Public gb_strAppTitle As String = "TDS Correction"
  ''' <summary>
  ''' The batch file that was opened; WriteXML writes objBatch back to it.
  ''' </summary>
  Public gb_strBatchFile As String
  ''' <summary>
  ''' objBatch is the batch being corrected; objOBatch is the same file as it was loaded, the
  ''' baseline that Update compares against.
  ''' </summary>
  Public objBatch As Cls_Batch
  Public objOBatch As Cls_Batch
  Public Frm As Form

#Region " Messages "
  Public Sub ShowError(ByVal ex As Exception)
    MessageBox.Show(ex.Message, gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Sub

  Public Sub CM_ErrorMessage(ByVal pStrMessage As String, ByVal pCtl As Control, ByVal pStr1 As String, ByVal pStr2 As String)
    MessageBox.Show(pStrMessage, gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    pCtl.Focus()
  End Sub
#End Region

#Region " Keys and Controls "
  ''' <summary>
  ''' Enter moves the focus on to the next field of the form that holds it, as Tab does.
  ''' </summary>
  Public Sub CM_KeyPress(ByVal e As KeyPressEventArgs, ByVal pKeyType As enum_keyType)
    If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
    e.Handled = True
    For Each frm As Form In Application.OpenForms
      If frm.ContainsFocus Then
        frm.SelectNextControl(frm.ActiveControl, True, True, True, True)
        Exit For
      End If
    Next
  End Sub

  Public Sub CM_SelectControlText(ByVal pCtl As TextBoxBase)
    pCtl.SelectAll()
  End Sub

  ''' <summary>
  ''' Lets through Backspace and any key that leaves the box holding a number of at most
  ''' pIntDigits digits, one decimal point with at most pIntDecimals digits after it, and a
  ''' leading minus only when pblnAllowMinus is set.
  ''' </summary>
  Public Sub CM_IsFloatingPoint(ByVal pTxt As TextBox, ByVal e As KeyPressEventArgs, ByVal pIntDigits As Integer, ByVal pIntDecimals As Integer, ByVal pblnAllowMinus As Boolean)
    If e.KeyChar = ChrW(Keys.Back) Then Exit Sub
    Dim strText As String = pTxt.Text.Remove(pTxt.SelectionStart, pTxt.SelectionLength).Insert(pTxt.SelectionStart, e.KeyChar)
    e.Handled = Not Text.RegularExpressions.Regex.IsMatch(strText, "^" & IIf(pblnAllowMinus, "-?", "") & "\d{0," & pIntDigits & "}(\.\d{0," & pIntDecimals & "})?$")
  End Sub

  ''' <summary>
  ''' An empty box passes; OK reports it. A date that does not exist is refused with a message.
  ''' The calls show no behaviour for the flags.
  ''' </summary>
  Public Function CM_IsValidDate(ByVal pMsk As MaskedTextBox, ByVal pbln1 As Boolean, ByVal pbln2 As Boolean, ByVal pbln3 As Boolean, ByVal pbln4 As Boolean) As Boolean
    Dim dtDate As Date
    If GetClipText(pMsk) = "" Then Return True
    If Date.TryParseExact(pMsk.Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtDate) Then Return True
    MessageBox.Show("Enter a valid date as dd/mm/yyyy", gb_strAppTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    Return False
  End Function

  ''' <summary>
  ''' The box's text without literals and prompts.
  ''' </summary>
  Public Function GetClipText(ByVal pMsk As MaskedTextBox) As String
    Return pMsk.MaskedTextProvider.ToString(False, False).Trim()
  End Function

  Public Function CM_GetListIndex(ByVal pCmb As ComboBox, ByVal pValue As Integer) As Integer
    For I As Integer = 0 To pCmb.Items.Count - 1
      If CType(pCmb.Items(I), myList).Value = pValue Then Return I
    Next I
    Return -1
  End Function
#End Region

#Region " Batch File "
  ''' <summary>
  ''' Loads the batch file into objBatch and, once more, into objOBatch as the baseline.
  ''' </summary>
  Public Sub OpenBatch(ByVal pStrFileName As String)
    gb_strBatchFile = pStrFileName
    objBatch = ReadXML(pStrFileName)
    objOBatch = ReadXML(pStrFileName)
  End Sub

  Public Function ReadXML(ByVal pStrFileName As String) As Cls_Batch
    Using objReader As New IO.StreamReader(pStrFileName)
      ReadXML = CType(New Xml.Serialization.XmlSerializer(GetType(Cls_Batch)).Deserialize(objReader), Cls_Batch)
    End Using
    ' The file keeps each record's DeducteeID; the employee is joined back by that position.
    For Each oSalary As Cls_Salary In ReadXML.CompanySettings.SalaryCollection
      oSalary.Employee = ReadXML.CompanySettings.GetDeductee(oSalary.DeducteeID)
    Next
  End Function

  Public Sub WriteXML()
    Using objWriter As New IO.StreamWriter(gb_strBatchFile)
      Call New Xml.Serialization.XmlSerializer(GetType(Cls_Batch)).Serialize(objWriter, objBatch)
    End Using
  End Sub
#End Region
End Module
