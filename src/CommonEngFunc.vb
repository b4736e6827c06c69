Namespace Global

    ''' <summary>
    ''' Values shared by the forms. GlVal picks CalculatorForm's solver: 809 proportion, 810 ratio,
    ''' 865 Ohm's law and power.
    ''' </summary>
    Public Module CommonEngFunc
        Public GlVal As Integer
    End Module

End Namespace
