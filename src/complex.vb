''' <summary>
''' A complex number Re + jIm, for Form1's Add_complex, Sub_complex, Mult_complex, Div_complex
''' and Parallel_complex.
''' </summary>
Public Class complex
    Public Re As Double
    Public Im As Double
End Class
