''' <summary>
''' Opens each entry of frmMain's list, index 0 to 8, through a new frmMain each time. It checks
''' that the expected form type comes up, visible, with twelve PictureButton keys directly among its
''' controls and inside its client area. A second test checks that the first input box of several
''' calculators drops a letter and keeps a digit.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub EachEntryOpensItsCalculatorWithTheKeypadInside()
        ' Ordered like the list entries; the first three all open CalculatorForm, differing only
        ' in GlVal.
        Dim forms() As Type = {GetType(CalculatorForm), GetType(CalculatorForm), GetType(CalculatorForm), GetType(frm4SPResistor),
                               GetType(frmAuto1), GetType(frmAuto2), GetType(frmAuto3), GetType(frmAuto4), GetType(frmAuto5)}
        For i As Integer = 0 To 8
            Dim expected As Type = forms(i)
            OpenEntry(Of Form)(i, Sub(f)
                                      Assert.IsType(expected, f)
                                      Assert.True(f.Visible)
                                      Dim keys = f.Controls.OfType(Of PictureButton)().ToList()
                                      Assert.Equal(12, keys.Count)
                                      For Each k As PictureButton In keys
                                          Assert.True(f.ClientRectangle.Contains(k.Bounds), k.Bounds.ToString())
                                      Next
                                  End Sub)
        Next
    End Sub

    <Fact>
    Public Sub TheFirstInputBoxDropsALetterButKeepsADigit()
        Dim boxes As New Dictionary(Of Integer, Func(Of Form, TextBox)) From {
            {0, Function(f) DirectCast(f, CalculatorForm).txtValues1}, {4, Function(f) DirectCast(f, frmAuto1).txtValues0},
            {5, Function(f) DirectCast(f, frmAuto2).txtValues0}, {6, Function(f) DirectCast(f, frmAuto3).txtValues0},
            {8, Function(f) DirectCast(f, frmAuto5).txtValues0}}
        For Each entry In boxes
            OpenEntry(Of Form)(entry.Key, Sub(f) Assert.Equal({False, True}, {KeyKept(entry.Value(f), "a"c), KeyKept(entry.Value(f), "5"c)}))
        Next
    End Sub

End Class
