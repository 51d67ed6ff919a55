''' <summary>
''' Drives the program as a person would: it starts through Sub Main on a copy of the sample batch,
''' and each window is handled by a timer once the message loop shows it. Mono keeps its modal
''' windows, message boxes among them, in XplatUIX11.ModalWindows; the message box's text is its
''' msgbox_text.
''' </summary>
Friend Module Helper
  Friend ReadOnly BatchFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "crTDS.Tests.xml")
  Private mException As Exception
  Private mTimers As New List(Of Timer)

  ''' <summary>
  ''' Starts the program for pIntYear, runs pAction on its main window and then closes it. With
  ''' pblnRestart the batch file is kept as the last run wrote it; else it is a fresh copy of the
  ''' sample with pStrFind replaced.
  ''' </summary>
  Friend Sub RunProgram(ByVal pIntYear As Integer, ByVal pAction As Action(Of Frm_CR2), Optional ByVal pblnRestart As Boolean = False, Optional ByVal pStrFind As String = "", Optional ByVal pStrReplace As String = "")
    If Not pblnRestart Then
      Dim strSample As String = IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "SampleBatch.xml"))
      IO.File.WriteAllText(BatchFile, If(pStrFind = "", strSample, strSample.Replace(pStrFind, pStrReplace)))
    End If
    mException = Nothing
    Schedule(Function() Application.OpenForms.OfType(Of Frm_CR2).FirstOrDefault(), Sub(frm As Frm_CR2)
      pAction(frm)
      frm.Close()
    End Sub)
    Program.Main(New String() {BatchFile, CStr(pIntYear)})
    mTimers.ForEach(Sub(tmr) tmr.Stop())
    mTimers.Clear()
    If mException IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(mException).Throw()
  End Sub

  ''' <summary>
  ''' Runs pAction on the modal window of type T once it is the topmost.
  ''' </summary>
  Friend Sub WhenModal(Of T As Form)(ByVal pAction As Action(Of T))
    Schedule(Function() TopModal(), pAction)
  End Sub

  ''' <summary>
  ''' Runs pAction, closes the message box it raises and returns its text; "" when none showed.
  ''' </summary>
  Friend Function MessageOf(ByVal pAction As Action) As String
    Dim strText As String = ""
    Dim tmr As Timer = Schedule(Function() If(TopModal()?.GetType().Name = "MessageBoxForm", TopModal(), Nothing), Sub(frm As Form)
      strText = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm)
      frm.Close()
    End Sub)
    pAction()
    tmr.Stop()
    Return strText
  End Function

  ''' <summary>
  ''' Opens Frm_Salary from the main window, Add for pIntRow -1 and else Edit on that row, and
  ''' runs pAction on it.
  ''' </summary>
  Friend Sub OpenSalary(ByVal frmCR2 As Frm_CR2, ByVal pIntRow As Integer, ByVal pAction As Action(Of Frm_Salary))
    WhenModal(pAction)
    If pIntRow < 0 Then
      frmCR2.cmdAdd.PerformClick()
    Else
      frmCR2.lvwSD.Items(pIntRow).Selected = True
      frmCR2.cmdEdit.PerformClick()
    End If
  End Sub

  ''' <summary>
  ''' Fills the salary form for the employee at pIntEmployee with figures that add up.
  ''' </summary>
  Friend Sub FillSalary(ByVal frm As Frm_Salary, ByVal pIntEmployee As Integer)
    frm.cmbEmployee.SelectedIndex = pIntEmployee
    frm.mskFromDate.Text = "01/04/2016"
    frm.mskToDate.Text = "31/03/2017"
    frm.txtTotalSalary.Text = "400000"
    frm.txtIncomeTax.Text = "10000"
    frm.txtCurTDS.Text = "10300"
  End Sub

  ''' <summary>
  ''' Raises the control's event as typing or leaving it would, through its On method; returns e.
  ''' </summary>
  Friend Function Raise(Of T As EventArgs)(ByVal pCtl As Control, ByVal pStrMethod As String, ByVal e As T) As T
    pCtl.GetType().GetMethod(pStrMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pCtl, {e})
    Return e
  End Function

  Private Function TopModal() As Form
    Dim objStack As Collections.Stack = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("ModalWindows", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
    Return If(objStack.Count = 0, Nothing, Control.FromHandle(objStack.Peek()))
  End Function

  ''' <summary>
  ''' A timer of its own waits for pFind to give a T, then runs pAction once. What pAction throws
  ''' closes that window and is thrown again when the program ends.
  ''' </summary>
  Private Function Schedule(Of T As Form)(ByVal pFind As Func(Of Form), ByVal pAction As Action(Of T)) As Timer
    Dim tmr As New Timer With {.Interval = 50}
    AddHandler tmr.Tick, Sub()
      Dim frm As T = TryCast(pFind(), T)
      If frm Is Nothing Then Exit Sub
      tmr.Stop()
      Try
        pAction(frm)
      Catch ex As Exception
        If mException Is Nothing Then mException = ex
        frm.Close()
      End Try
    End Sub
    mTimers.Add(tmr)
    tmr.Start()
    Return tmr
  End Function
End Module
