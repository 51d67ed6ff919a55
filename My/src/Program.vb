''' <summary>
''' The start: App.exe BatchFile FinancialYear, such as App.exe batch.xml 201617.
''' </summary>
Module Program
  Sub Main(ByVal args() As String)
    ' Dates are typed dd/mm/yyyy and read with CDate, whatever the machine's locale.
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
    gb_intFinancialYear = CInt(args(1))
    OpenBatch(args(0))
    Application.EnableVisualStyles()
    Application.Run(New Frm_CR2)
  End Sub
End Module
