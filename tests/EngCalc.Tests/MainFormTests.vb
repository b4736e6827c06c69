Public Class MainFormTests

    <Fact>
    Public Sub EachEntryOpensItsCalculatorWithTheKeypadInside()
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

End Class
