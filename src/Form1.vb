' Computes a two-element L matching network between a starting impedance R1 + jX1 and a target
' impedance R2 + jX2 at a given frequency, and shows element values, a schematic image and a
' loaded Q for each solution it finds. Berechnen is the single entry point, reached from the
' button or from Enter in any input box. It reads and validates the boxes, stores intermediate
' values in the shared form fields, then calls the *_Ausgabe formatters and the QBges_* functions,
' which build on the private complex helpers working on Re and Im parts. Form1_Load must run
' first, since it sets the decimal separator flag and the drawing scale that Berechnen and
' Form1_Paint read.
Imports System.Math
Public Class Form1
    Public Version As String = "V2.01"
    Public Grafik As Graphics
    ''' <summary>
    ''' Scratch value for the decimal separator probe in Form1_Load.
    ''' </summary>
    Public d99 As Double
    ''' <summary>
    ''' Ratio of the client width at load to the 579-pixel layout that the coordinates in
    ''' Form1_Paint were written for; Scale_ver does the same for the 370-pixel height.
    ''' </summary>
    Public Scale_hor As Double
    Public Scale_ver As Double
    Public R1 As Double
    Public X1 As Double
    Public R2 As Double
    Public X2 As Double
    ''' <summary>
    ''' Frequency in Hz, entered in MHz; omega = 2πf is what the reactance-to-component formatters
    ''' divide by.
    ''' </summary>
    Public f As Double
    Public omega As Double
    ''' <summary>
    ''' X1s_komp and R1s_komp describe side 1 after a series reactance cancels X1, X1p_komp and
    ''' R1p_komp after a shunt reactance cancels it; the fields with 2 do the same for the target.
    ''' </summary>
    Public X1p_komp As Double
    Public R1p_komp As Double
    Public X2s_komp As Double
    Public R2s_komp As Double
    Public X1s_komp As Double
    Public R1s_komp As Double
    Public X2p_komp As Double
    Public R2p_komp As Double
    ''' <summary>
    ''' Total reactance at each position once compensating and transforming reactances are merged;
    ''' 10^99 marks a shunt position with no element, an open circuit.
    ''' </summary>
    Public X1p_ges As Double
    Public X2s_ges As Double
    Public X1s_ges As Double
    Public X2p_ges As Double
    ''' <summary>
    ''' Q of the purely resistive L-section, sqrt(Rhigh/Rlow - 1).
    ''' </summary>
    Public QB_trans As Double
    Public QB_ges As Double
    ''' <summary>
    ''' Reactances of the resistive L-section alone, before they are merged with the compensation
    ''' values.
    ''' </summary>
    Public X1p_trans As Double
    Public X2s_trans As Double
    Public X1s_trans As Double
    Public X2p_trans As Double
    ''' <summary>
    ''' True when the current culture reads "1,23" as 1.23; Berechnen then turns every '.' in the
    ''' inputs into ',', and otherwise every ',' into '.'.
    ''' </summary>
    Public Dezimalkomma As Boolean
    ''' <summary>
    ''' Set by the first failing input check in Berechnen so that the later checks and the whole
    ''' calculation are skipped.
    ''' </summary>
    Public Fehlerflag As Boolean

    ''' <summary>
    ''' Sets the title, fixes the drawing scale once from the initial client size, probes the
    ''' culture's decimal separator and clears every output label and schematic picture.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Impedanztransformation nach LORVEVEL, " & Version
        ' The scale is taken only here, so resizing the form later does not move the lines
        ' Form1_Paint draws.
        Scale_hor = Me.ClientSize.Width / 579
        Scale_ver = Me.ClientSize.Height / 370
        Grafik = Me.CreateGraphics
        '*** Ist das Dezimalkomma als Komma oder Punkt eingestellt? ***************************************************************************************
        d99 = 0
        ' CDbl follows the current culture: with a comma separator it gives 1.23, otherwise it
        ' gives another value or throws, d99 stays unequal to 1.23 and Dezimalkomma stays False.
        Try
            d99 = CDbl("1,23")
        Catch
        End Try
        If d99 = 1.23 Then
            Dezimalkomma = True
        End If
        '**************************************************************************************************************************************************
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        ' Pictures stay hidden until Berechnen picks an image for them.
        PictureBox1.Hide()
        PictureBox2.Hide()
        PictureBox4.Hide()
        PictureBox3.Hide()
    End Sub

    ''' <summary>
    ''' Draws the divider lines of the result area on every repaint, multiplying design coordinates
    ''' by the scale from Form1_Load: one horizontal line across the form and three vertical lines
    ''' below it.
    ''' </summary>
    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Dim Start, Ziel As Point
        ' e.Graphics is only valid during this paint call, and drawing here rather than once keeps
        ' the lines after the form has been covered and repainted.
        Grafik = e.Graphics
        ' Assigning the scaled Double to the Integer coordinate rounds it; at the design size the
        ' scale is 1 and the start point is (25, 110).
        Start.X = Scale_hor * 25
        Start.Y = Scale_ver * 110
        Ziel.X = Scale_hor * 552
        Ziel.Y = Scale_ver * 110
        Grafik.DrawLine(Pens.Black, Start, Ziel)

        Start.X = Scale_hor * 289
        Start.Y = Scale_ver * 145
        Ziel.X = Scale_hor * 289
        Ziel.Y = Scale_ver * 360
        Grafik.DrawLine(Pens.Black, Start, Ziel)

        Start.X = Scale_hor * 144
        Start.Y = Scale_ver * 174
        Ziel.X = Scale_hor * 144
        Ziel.Y = Scale_ver * 360
        Grafik.DrawLine(Pens.Black, Start, Ziel)

        Start.X = Scale_hor * 434
        Start.Y = Scale_ver * 174
        Ziel.X = Scale_hor * 434
        Ziel.Y = Scale_ver * 360
        Grafik.DrawLine(Pens.Black, Start, Ziel)
    End Sub

    ''' <summary>
    ''' Enter in any of the five input boxes starts the same calculation as the button.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Berechnen()
    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then Berechnen()
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then Berechnen()
    End Sub

    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then Berechnen()
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then Berechnen()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Berechnen()
    End Sub

    ''' <summary>
    ''' Rewrites the string in place through ByRef, so the caller's variable gets the converted
    ''' text; the length never changes because one character replaces one, and an empty string skips
    ''' the loop. Example: "1.5.2" becomes "1,5,2"; whether the result is a valid number is left to
    ''' the conversion in Berechnen.
    ''' </summary>
    Private Sub DezimalpunktZuKomma(ByRef Eingabetext As String)
        Dim i, n As Integer
        '*** führt eine Ersetzung von Dezimalpunkt durch Komma durch *******************************************************************************************************
        '** bei gegebenen Zahlenstring wird an den Stellen, die einen Punkt enthalten, dieser Punkt durch Komma ersetzt *******************************************************
        n = Len(Eingabetext)        'string_length 
        For i = 1 To n         ' loop
            If Mid(Eingabetext, i, 1) = "." Then        'if charakter an i-ter Stelle ist ein Punkt, 
                ' The Mid statement overwrites the single character at 1-based position i.
                Mid(Eingabetext, i, 1) = ","         ' dann ersetze diesen durch Komma 
            End If
        Next i
    End Sub
    '**********************************************************************************************************************************************************
    Private Sub DezimalKommaZuPunkt(ByRef Eingabetext As String)
        Dim i, n As Integer
        '*** die gleiche Ersetzung wie oben zuvor bloß andersherum *********************************************************************************************************
        '** bei gegebenen Zahlenstring wird an den Stellen, die ein Komma enthalten, dieses durch Punkt ersetzt ***********************************************************
        n = Len(Eingabetext)        'string_length 
        For i = 1 To n         ' loop
            If Mid(Eingabetext, i, 1) = "," Then        'if charakter an i-ter Stelle ist ein Komma, 
                Mid(Eingabetext, i, 1) = "."         ' dann ersetze dieses durch Punkt
            End If
        Next i
    End Sub
    '**********************************************************************************************************************************************************
    Private Function Add_complex(Z1 As complex, Z2 As complex) As complex
        Dim Ergebnis As New complex
        Ergebnis.Re = Z1.Re + Z2.Re
        Ergebnis.Im = Z1.Im + Z2.Im
        Add_complex = Ergebnis
    End Function

    ''' <summary>
    ''' Component-wise difference Z1 - Z2.
    ''' </summary>
    Private Function Sub_complex(Z1 As complex, Z2 As complex) As complex
        Dim Ergebnis As New complex
        Ergebnis.Re = Z1.Re - Z2.Re
        Ergebnis.Im = Z1.Im - Z2.Im
        Sub_complex = Ergebnis
    End Function

    ''' <summary>
    ''' (a+bi)(c+di) = (ac - bd) + (ad + bc)i; for (1+2i)(3+4i) the four products are 3, 8, 4 and 6,
    ''' giving -5 + 10i.
    ''' </summary>
    Private Function Mult_complex(Z1 As complex, Z2 As complex) As complex
        Dim Vorfaktor_1, Vorfaktor_2, Vorfaktor_3, Vorfaktor_4 As Double
        Dim Ergebnis As New complex
        Vorfaktor_1 = Z1.Re * Z2.Re
        Vorfaktor_2 = Z1.Im * Z2.Im
        Vorfaktor_3 = Z1.Re * Z2.Im
        Vorfaktor_4 = Z2.Re * Z1.Im
        Ergebnis.Re = Vorfaktor_1 - Vorfaktor_2
        Ergebnis.Im = Vorfaktor_3 + Vorfaktor_4
        Mult_complex = Ergebnis
    End Function

    ''' <summary>
    ''' Multiplies by the conjugate of Z2: (a+bi)/(c+di) = ((ac + bd) + (bc - ad)i)/(c² + d²).
    ''' Example (1+2i)/(1+i) = (3 + 1i)/2 = 1.5 + 0.5i. A zero Z2 makes the denominator zero, which
    ''' Double arithmetic turns into NaN or infinity rather than an exception.
    ''' </summary>
    Private Function Div_complex(Z1 As complex, Z2 As complex) As complex
        Dim Vorfaktor_1, Vorfaktor_2, Vorfaktor_3, Vorfaktor_4 As Double
        Dim Nenner_1, Nenner_2 As Double
        Dim Ergebnis As New complex
        Vorfaktor_1 = Z1.Re * Z2.Re
        Vorfaktor_2 = Z1.Im * Z2.Im
        Vorfaktor_3 = Z2.Re * Z1.Im
        Vorfaktor_4 = Z1.Re * Z2.Im
        Nenner_1 = Z2.Re * Z2.Re
        Nenner_2 = Z2.Im * Z2.Im
        Ergebnis.Re = (Vorfaktor_1 + Vorfaktor_2) / (Nenner_1 + Nenner_2)
        Ergebnis.Im = (Vorfaktor_3 - Vorfaktor_4) / (Nenner_1 + Nenner_2)
        Div_complex = Ergebnis
    End Function

    ''' <summary>
    ''' Impedance of Z1 and Z2 in parallel, Z1·Z2/(Z1 + Z2); for 100 and 100 this is 10000/200 = 50.
    ''' If Z1 + Z2 is zero the result follows Div_complex's zero-denominator case.
    ''' </summary>
    Private Function Parallel_complex(Z1 As complex, Z2 As complex) As complex
        Dim Ergebnis, Zaehler, Nenner As New complex
        Zaehler = Mult_complex(Z1, Z2)
        Nenner = Add_complex(Z1, Z2)
        Ergebnis = Div_complex(Zaehler, Nenner)
        Parallel_complex = Ergebnis
    End Function

    ''' <summary>
    ''' Converts a series reactance to capacitance C = -1/(ωX), which is positive for a capacitor's
    ''' negative reactance, and picks the unit by size. Example: 10 MHz (ω ≈ 6.283e7) and Xs = -100
    ''' Ω give 1.59e-10 F, printed as "Cs = 159.2 pF" with the culture's decimal separator.
    ''' </summary>
    Private Function Cs_Ausgabe(Xs As Double, Kreisfrequenz As Double) As String
        Dim Cs As Double
        Cs = -1 / (Kreisfrequenz * Xs)
        ' Bands: below 0.1 pF a limit message, below 1 nF in pF with one decimal, below 1 µF in
        ' nF, below 1 mF in µF, above that a limit message; a zero or negative value also falls in
        ' the first band.
        If Cs < 0.0000000000001 Then
            Cs_Ausgabe = "Cs < 0,1 pF!"
        ElseIf Cs < 0.000000001 Then
            Cs_Ausgabe = "Cs = " & Math.Round(Cs * 1000000000000.0, 1) & " pF"
        ElseIf Cs < 0.000001 Then
            Cs_Ausgabe = "Cs = " & Math.Round(Cs * 1000000000.0, 2) & " nF"
        ElseIf Cs < 0.001 Then
            Cs_Ausgabe = "Cs = " & Math.Round(Cs * 1000000.0, 2) & " µF"
        Else
            Cs_Ausgabe = "Cs > 1000 µF!"
        End If
    End Function

    ''' <summary>
    ''' L = X/ω, shown in mH above 1 mH, µH above 1 µH, whole nH above 1 nH, and nH with three
    ''' decimals below. Example: 86.6 Ω at 10 MHz gives 1.378e-6 H, "Ls = 1.38 µH".
    ''' </summary>
    Private Function Ls_Ausgabe(Xs As Double, Kreisfrequenz As Double) As String
        Dim Ls As Double
        Ls = Xs / Kreisfrequenz
        If Ls > 0.001 Then
            Ls_Ausgabe = "Ls = " & Math.Round(Ls * 1000, 2) & " mH"
        ElseIf Ls > 0.000001 Then
            Ls_Ausgabe = "Ls = " & Math.Round(Ls * 1000000, 2) & " µH"
        ElseIf Ls > 0.000000001 Then
            Ls_Ausgabe = "Ls = " & Math.Round(Ls * 1000000000, 0) & " nH"
        Else
            Ls_Ausgabe = "Ls = " & Math.Round(Ls * 1000000000, 3) & " nH"
        End If
    End Function

    ''' <summary>
    ''' Same conversion and bands as Cs_Ausgabe for a shunt reactance. Example: Xp = -115.47 Ω at 10
    ''' MHz gives 1.378e-10 F, "Cp = 137.8 pF".
    ''' </summary>
    Private Function Cp_Ausgabe(Xp As Double, Kreisfrequenz As Double) As String
        Dim Cp As Double
        Cp = -1 / (Kreisfrequenz * Xp)
        If Cp < 0.0000000000001 Then
            Cp_Ausgabe = "Cp < 0,1 pF"
        ElseIf Cp < 0.000000001 Then
            Cp_Ausgabe = "Cp = " & Math.Round(Cp * 1000000000000.0, 1) & " pF"
        ElseIf Cp < 0.000001 Then
            Cp_Ausgabe = "Cp = " & Math.Round(Cp * 1000000000.0, 2) & " nF"
        ElseIf Cp < 0.001 Then
            Cp_Ausgabe = "Cp = " & Math.Round(Cp * 1000000.0, 2) & " µF"
        Else
            Cp_Ausgabe = "Cp > 1000 µF"
        End If
    End Function

    ''' <summary>
    ''' L = X/ω with a limit message below 1 nH, whole nH below 1 µH, µH below 1 mH, mH below 1 H
    ''' and a limit message from 1 H up. Example: 115.47 Ω at 10 MHz gives 1.838e-6 H, "Lp = 1.84
    ''' µH".
    ''' </summary>
    Private Function Lp_Ausgabe(Xp As Double, Kreisfrequenz As Double) As String
        Dim Lp As Double
        Lp = Xp / Kreisfrequenz
        If Lp < 0.000000001 Then
            Lp_Ausgabe = "Lp < 1 nH"
        ElseIf Lp < 0.000001 Then
            Lp_Ausgabe = "Lp = " & Math.Round(Lp * 1000000000, 0) & " nH"
        ElseIf Lp < 0.001 Then
            Lp_Ausgabe = "Lp = " & Math.Round(Lp * 1000000, 2) & " µH"
        ElseIf Lp < 1 Then
            Lp_Ausgabe = "Lp = " & Math.Round(Lp * 1000, 2) & " mH"
        Else
            Lp_Ausgabe = "Lp > 1000 mH"
        End If
    End Function

    ''' <summary>
    ''' Loaded Q of the series-first network: a 1 V source drives series reactance Xs, then shunt Xp
    ''' across the target R2 + jX2. Voltage dividers give the voltage on each part, reactive powers
    ''' |V|²/|X| follow for both elements and real power |V|²/R2 for the load, and the result is (QS
    ''' + QP)/(2·Q2) with three decimals. For 50 Ω to 200 Ω with Xs = 86.6 and Xp = -115.47: Zpar =
    ''' 50 - j86.6, Zser = 50, VL = 1 - j1.732.
    ''' </summary>
    Private Function QBges_SP(Xs As Double, Xp As Double, R2 As Double, X2 As Double) As String
        Dim ZS, Zp, Z2, Zser, Zpar, IZ, IL, IR, VZ, VL, VR As New complex
        Dim Betrag_VS, Betrag_VP, Betrag_VR As Double
        Dim QS, QP, Q2, QB As Double
        Z2.Re = R2
        Z2.Im = X2
        ZS.Re = 0
        ZS.Im = Xs
        Zp.Re = 0
        Zp.Im = Xp
        VZ.Re = 1
        VZ.Im = 0
        ' Zpar is the shunt element in parallel with the load; adding the series element gives the
        ' impedance the source sees.
        Zpar = Parallel_complex(Z2, Zp)
        Zser = Add_complex(ZS, Zpar)
        ' IZ is the divider ratio Zpar/Zser, which with the 1 V source equals the voltage across
        ' shunt and load; VR is what remains across the series element.
        IZ = Div_complex(Zpar, Zser)
        VL = Mult_complex(VZ, IZ)
        VR = Sub_complex(VZ, VL)
        ' Zser is reused as the real number R2, so IR = R2/Z2 is the share of the load voltage
        ' that falls on R2 rather than on X2.
        Zser.Re = R2
        Zser.Im = 0
        IR = Div_complex(Zser, Z2)
        IL = Mult_complex(VL, IR)
        ' Betrag_VS holds |VR|, the voltage across the series element. Betrag_VR holds |IL|, the
        ' voltage across R2.
        Betrag_VS = Sqrt(Pow(VR.Re, 2) + Pow(VR.Im, 2))
        Betrag_VP = Sqrt(Pow(VL.Re, 2) + Pow(VL.Im, 2))
        Betrag_VR = Sqrt(Pow(IL.Re, 2) + Pow(IL.Im, 2))
        ' Abs makes both reactive powers positive whether the element is a capacitor or an
        ' inductor; Q2 needs none because R2 was checked to be positive.
        QS = Abs(Pow(Betrag_VS, 2) / ZS.Im)
        QP = Abs(Pow(Betrag_VP, 2) / Zp.Im)
        Q2 = Pow(Betrag_VR, 2) / Z2.Re
        ' Continuing the worked case, QS = 3/86.6 and QP = 4/115.47 are both 0.03464 and Q2 =
        ' 4/200 = 0.02, so QB = 0.06928/0.04 = 1.732, the section's Q.
        QB = (QS + QP) / (2 * Q2)
        QBges_SP = "QB = " & Format(QB, "0.000")
    End Function

    ''' <summary>
    ''' Loaded Q of the shunt-first network: shunt Xp directly across the 1 V source, then series Xs
    ''' feeding the target R2 + jX2, with the same power ratio as QBges_SP. Only Xs and Z2 form a
    ''' divider here, because the shunt lies across the source.
    ''' </summary>
    Private Function QBges_PS(Xp As Double, Xs As Double, R2 As Double, X2 As Double) As String
        Dim ZS, Zp, Z2, Zser, Zpar, IZ, IL, IR, VZ, VL As New complex
        Dim Betrag_VS, Betrag_VP, Betrag_VR As Double
        Dim QS, QP, Q2, QB As Double
        Z2.Re = R2
        Z2.Im = X2
        Zp.Re = 0
        Zp.Im = Xp
        ZS.Re = 0
        ZS.Im = Xs
        VZ.Re = 1
        VZ.Im = 0
        ' Zser is series element plus load, Zpar here is the ratio Z2/Zser, so IZ is the load
        ' voltage and VL the voltage across the series element. For 200 Ω to 50 Ω with Xs = 86.6:
        ' IZ = 0.25 - j0.433 and VL = 0.75 + j0.433.
        Zser = Add_complex(ZS, Z2)
        Zpar = Div_complex(Z2, Zser)
        IZ = Mult_complex(VZ, Zpar)
        VL = Sub_complex(VZ, IZ)
        ' As in QBges_SP, IR = R2/Z2 picks the part of the load voltage lying on R2.
        Zser.Re = R2
        Zser.Im = 0
        IR = Div_complex(Zser, Z2)
        IL = Mult_complex(IZ, IR)
        Betrag_VS = Sqrt(Pow(VL.Re, 2) + Pow(VL.Im, 2))
        ' The shunt sees the whole source, so Betrag_VP is always 1. If Xp is the 10^99 sentinel,
        ' QP is about 1e-99 and the absent element adds nothing.
        Betrag_VP = Sqrt(Pow(VZ.Re, 2) + Pow(VZ.Im, 2))
        Betrag_VR = Sqrt(Pow(IL.Re, 2) + Pow(IL.Im, 2))
        QP = Abs(Pow(Betrag_VP, 2) / Zp.Im)
        QS = Abs(Pow(Betrag_VS, 2) / ZS.Im)
        Q2 = Pow(Betrag_VR, 2) / Z2.Re
        ' In the 200 Ω to 50 Ω case QS = 0.75/86.6 and QP = 1/115.47 are both 0.00866 and Q2 =
        ' 0.25/50, giving QB = 0.01732/0.01 = 1.732.
        QB = (QS + QP) / (2 * Q2)
        QBges_PS = "QB = " & Format(QB, "0.000")
    End Function

    ''' <summary>
    ''' Runs one complete calculation: clears all results, normalises and validates the five inputs,
    ''' then either reports an existing conjugate match or computes up to four L-network solutions,
    ''' two series-first and two shunt-first, each with element labels, schematic and QB.
    ''' </summary>
    Private Sub Berechnen()
        ' Clearing first means that the panels of a part that does not run stay empty and hidden.
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        PictureBox1.Hide()
        PictureBox2.Hide()
        PictureBox4.Hide()
        PictureBox3.Hide()
        Dim T As String
        ' Each box is rewritten with the culture's separator before parsing, so the user sees the
        ' text that was really converted; with a comma culture "4.7" becomes "4,7".
        T = TextBox1.Text
        If Dezimalkomma = True Then DezimalpunktZuKomma(T) Else DezimalKommaZuPunkt(T)
        TextBox1.Text = T
        T = TextBox2.Text
        If Dezimalkomma = True Then DezimalpunktZuKomma(T) Else DezimalKommaZuPunkt(T)
        TextBox2.Text = T
        T = TextBox3.Text
        If Dezimalkomma = True Then DezimalpunktZuKomma(T) Else DezimalKommaZuPunkt(T)
        TextBox3.Text = T
        T = TextBox4.Text
        If Dezimalkomma = True Then DezimalpunktZuKomma(T) Else DezimalKommaZuPunkt(T)
        TextBox4.Text = T
        T = TextBox5.Text
        If Dezimalkomma = True Then DezimalpunktZuKomma(T) Else DezimalKommaZuPunkt(T)
        TextBox5.Text = T

        Dim Test As Double

        ' Checks run in box order and each one is skipped after the first failure, so at most one
        ' error message appears per run.
        Fehlerflag = False
        Try
            ' Implicit string-to-Double conversion uses the current culture and throws on empty or
            ' non-numeric text, which lands in the Catch below.
            Test = TextBox1.Text
            If Test <= 0 Then
                MsgBox("nur positiver Wirkwiderstand zulässig!", MsgBoxStyle.Critical)
                Fehlerflag = True
            Else
                R1 = Test
            End If
        Catch : MsgBox("Zahlenformat des Realteils fehlerhaft!", MsgBoxStyle.Critical)
            Fehlerflag = True
        End Try
        If Fehlerflag = False Then
            Try
                ' The starting reactance may have any sign or be zero; only its format is checked.
                X1 = TextBox2.Text
            Catch : MsgBox("Zahlenformat des Blindanteils fehlerhaft!", MsgBoxStyle.Critical)
                Fehlerflag = True
            End Try
        End If
        If Fehlerflag = False Then
            Try
                Test = TextBox3.Text
                If Test <= 0 Then
                    MsgBox("nur positiver Wirkwiderstand zulässig!", MsgBoxStyle.Critical)
                    Fehlerflag = True
                Else
                    R2 = Test
                End If
            Catch : MsgBox("Zahlenformat der Zielimpedanz fehlerhaft!", MsgBoxStyle.Critical)
                Fehlerflag = True
            End Try
        End If
        If Fehlerflag = False Then
            Try : X2 = TextBox4.Text
            Catch : MsgBox("Zahlenformat der Zielimpedanz fehlerhaft!", MsgBoxStyle.Critical)
                Fehlerflag = True
            End Try
        End If
        If Fehlerflag = False Then
            Try
                Test = TextBox5.Text
                If Test <= 0 Then
                    MsgBox("Frequenzen nur positiv!", MsgBoxStyle.Critical)
                    Fehlerflag = True
                Else
                    ' The frequency box is in MHz: 10 gives f = 1e7 Hz and omega ≈ 6.283e7 rad/s.
                    f = Test * 1000000
                    omega = 2 * PI * f
                End If
            Catch : MsgBox("Zahlenformat der Frequenzeingabe fehlerhaft!", MsgBoxStyle.Critical)
                Fehlerflag = True
            End Try
        End If

        If Fehlerflag = False Then
            ' A target that is the complex conjugate of the start, such as 50 + j20 against 50 -
            ' j20, needs no network; all four panels show the same image with empty value labels.
            If R1 = R2 And X1 = -X2 Then
                Label1.Text = ""
                Label2.Text = ""
                Label4.Text = ""
                Label5.Text = ""
                Label7.Text = ""
                Label8.Text = ""
                Label10.Text = ""
                Label11.Text = ""
                PictureBox1.Image = My.Resources.C0L0
                PictureBox2.Image = My.Resources.C0L0
                PictureBox3.Image = My.Resources.C0L0
                PictureBox4.Image = My.Resources.C0L0
                PictureBox1.Show()
                PictureBox2.Show()
                PictureBox3.Show()
                PictureBox4.Show()
            Else
                '*** berechnen der Größen der korrigierten Impedanz **********************************************************************************************
                X1s_komp = -X1
                R1s_komp = R1
                If Not X2 = 0 Then
                    ' Shunt compensation: R2 + jX2 in parallel form has reactance (R2² + X2²)/X2,
                    ' which the opposite shunt cancels. R2p_komp is the real part of Z2 in
                    ' parallel with that shunt, R2·Xk²/(R2² + (X2 + Xk)²), equal to (R2² +
                    ' X2²)/R2. Example: 50 + j50 gives X2p_komp = -100 and R2p_komp = 500000/5000
                    ' = 100.
                    X2p_komp = -(Pow(X2, 2) + Pow(R2, 2)) / X2
                    R2p_komp = ((R2 * X2p_komp * (X2 + X2p_komp)) - (R2 * X2 * X2p_komp)) / (Pow(R2, 2) + Pow(X2 + X2p_komp, 2))
                Else
                    ' With no reactance to cancel there is no shunt; 10^99 is used as an open
                    ' reactance so large that a later parallel combination leaves the other
                    ' reactance unchanged in Double arithmetic.
                    X2p_komp = 10 ^ 99
                    R2p_komp = R2
                End If
                If Not X1 = 0 Then
                    ' Same shunt compensation applied to the starting impedance, used by the
                    ' shunt-first networks.
                    X1p_komp = -(Pow(X1, 2) + Pow(R1, 2)) / X1
                    R1p_komp = ((R1 * X1p_komp * (X1 + X1p_komp)) - (R1 * X1 * X1p_komp)) / (Pow(R1, 2) + Pow(X1 + X1p_komp, 2))
                Else
                    X1p_komp = 10 ^ 99
                    R1p_komp = R1
                End If
                ' Series compensation of the target, used by the shunt-first networks.
                X2s_komp = -X2
                R2s_komp = R2
                '**************************************************************************************************************************************************
                If R1s_komp < R2p_komp Then
                    '*** SERIE-PARALLEL ************************************************************************
                    QB_trans = Sqrt((R2p_komp / R1s_komp) - 1)
                    X1s_trans = R1s_komp * QB_trans
                    X2p_trans = -R2p_komp / QB_trans
                    ' Series reactances add, shunt ones combine in parallel as Xa·Xb/(Xa + Xb);
                    ' with X2p_komp at 10^99 the result is X2p_trans.
                    X1s_ges = X1s_komp + X1s_trans
                    If Not X2p_komp + X2p_trans = 0 Then
                        X2p_ges = (X2p_komp * X2p_trans) / (X2p_komp + X2p_trans)
                    Else
                        ' Equal and opposite shunt reactances resonate to an open circuit, so no
                        ' shunt element remains.
                        X2p_ges = 10 ^ 99
                    End If
                    ' Labels and schematic follow the signs of the merged reactances: negative
                    ' means capacitor, positive inductor, zero or the open value no element.
                    If X1s_ges < 0 And X2p_ges = 10 ^ 99 Then
                        Label1.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label2.Text = ""
                        PictureBox1.Image = My.Resources.CsL0
                    ElseIf X1s_ges > 0 And X2p_ges = 10 ^ 99 Then
                        Label1.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label2.Text = ""
                        PictureBox1.Image = My.Resources.LsC0
                    ElseIf X1s_ges = 0 And X2p_ges = 10 ^ 99 Then
                        Label1.Text = ""
                        Label2.Text = ""
                        PictureBox1.Image = My.Resources.L0C0
                    ElseIf X1s_ges < 0 And X2p_ges < 0 Then
                        Label1.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label2.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.CsCp
                    ElseIf X1s_ges < 0 And X2p_ges > 0 Then
                        Label1.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label2.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.CsLp
                    ElseIf X1s_ges > 0 And X2p_ges < 0 Then
                        Label1.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label2.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.LsCp
                    ElseIf X1s_ges > 0 And X2p_ges > 0 Then
                        Label1.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label2.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.LsLp
                    ElseIf X1s_ges = 0 And X2p_ges < 0 Then
                        Label1.Text = ""
                        Label2.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.L0Cp
                    ElseIf X1s_ges = 0 And X2p_ges > 0 Then
                        Label1.Text = ""
                        Label2.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox1.Image = My.Resources.C0Lp
                    ElseIf X2p_ges = 0 Then
                    End If
                    PictureBox1.Show()
                    ' QB uses this solution's merged reactances against the uncompensated target
                    ' values R2 and X2.
                    Label3.Text = QBges_SP(X1s_ges, X2p_ges, R2, X2)

                    ' Second series-first solution: same Q with both transforming reactances
                    ' reversed, -86.6 in series and +115.47 in shunt for 50 Ω to 200 Ω.
                    X1s_trans = -R1s_komp * QB_trans
                    X2p_trans = R2p_komp / QB_trans
                    X1s_ges = X1s_komp + X1s_trans
                    If Not X2p_komp + X2p_trans = 0 Then
                        X2p_ges = (X2p_komp * X2p_trans) / (X2p_komp + X2p_trans)
                    Else
                        X2p_ges = 10 ^ 99
                    End If
                    ' Same sign-based selection as for the first solution, written to the second
                    ' panel.
                    If X1s_ges < 0 And X2p_ges = 10 ^ 99 Then
                        Label4.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label5.Text = ""
                        PictureBox2.Image = My.Resources.CsL0
                    ElseIf X1s_ges > 0 And X2p_ges = 10 ^ 99 Then
                        Label4.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label5.Text = ""
                        PictureBox2.Image = My.Resources.LsC0
                    ElseIf X1s_ges = 0 And X2p_ges = 10 ^ 99 Then
                        Label4.Text = ""
                        Label5.Text = ""
                        PictureBox2.Image = My.Resources.L0C0
                    ElseIf X1s_ges < 0 And X2p_ges < 0 Then
                        Label4.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label5.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.CsCp
                    ElseIf X1s_ges < 0 And X2p_ges > 0 Then
                        Label4.Text = Cs_Ausgabe(X1s_ges, omega)
                        Label5.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.CsLp
                    ElseIf X1s_ges > 0 And X2p_ges < 0 Then
                        Label4.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label5.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.LsCp
                    ElseIf X1s_ges > 0 And X2p_ges > 0 Then
                        Label4.Text = Ls_Ausgabe(X1s_ges, omega)
                        Label5.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.LsLp
                    ElseIf X1s_ges = 0 And X2p_ges < 0 Then
                        Label4.Text = ""
                        Label5.Text = Cp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.L0Cp
                    ElseIf X1s_ges = 0 And X2p_ges > 0 Then
                        Label4.Text = ""
                        Label5.Text = Lp_Ausgabe(X2p_ges, omega)
                        PictureBox2.Image = My.Resources.C0Lp
                    ElseIf X2p_ges = 0 Then
                    End If
                    PictureBox2.Show()
                    Label6.Text = QBges_SP(X1s_ges, X2p_ges, R2, X2)

                End If

                ' Teil 2
                If R1p_komp > R2s_komp Then
                    '*** PARALLEL-SERIE ************************************************************************
                    QB_trans = Sqrt((R1p_komp / R2s_komp) - 1)
                    ' This part runs independently of the series-first part, so either, both or
                    ' neither may give results. Shunt-first needs the shunt side to have the
                    ' higher resistance; for 200 Ω to 50 Ω, Q ≈ 1.732, the shunt reactance is
                    ' -200/1.732 = -115.47 and the series reactance 50·1.732 = 86.6.
                    X1p_trans = -R1p_komp / QB_trans
                    X2s_trans = R2s_komp * QB_trans
                    ' Merging as in the series-first part: shunt reactances in parallel, becoming
                    ' open when they cancel, and series reactances by addition.
                    If Not X1p_komp + X1p_trans = 0 Then
                        X1p_ges = (X1p_komp * X1p_trans) / (X1p_komp + X1p_trans)
                    Else
                        X1p_ges = 10 ^ 99
                    End If
                    X2s_ges = X2s_komp + X2s_trans
                    ' Selection by signs as in the series-first part, here with the shunt element
                    ' at side 1 and the series element at side 2.
                    If X1p_ges = 10 ^ 99 And X2s_ges < 0 Then
                        Label7.Text = ""
                        Label8.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.CsL0
                    ElseIf X1p_ges = 10 ^ 99 And X2s_ges > 0 Then
                        Label7.Text = ""
                        Label8.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.LsC0
                    ElseIf X1p_ges = 10 ^ 99 And X2s_ges = 0 Then
                        Label7.Text = ""
                        Label8.Text = ""
                        PictureBox3.Image = My.Resources.C0L0
                    ElseIf X1p_ges < 0 And X2s_ges < 0 Then
                        Label7.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label8.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.CpCs
                    ElseIf X1p_ges < 0 And X2s_ges > 0 Then
                        Label7.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label8.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.CpLs
                    ElseIf X1p_ges > 0 And X2s_ges < 0 Then
                        Label7.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label8.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.LpCs
                    ElseIf X1p_ges > 0 And X2s_ges > 0 Then
                        Label7.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label8.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox3.Image = My.Resources.LpLs
                    ElseIf X1p_ges > 0 And X2s_ges = 0 Then
                        Label7.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label8.Text = ""
                        PictureBox3.Image = My.Resources.C0Lp
                    ElseIf X1p_ges < 0 And X2s_ges = 0 Then
                        Label7.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label8.Text = ""
                        PictureBox3.Image = My.Resources.L0Cp
                    ElseIf X1p_ges = 0 Then
                    End If
                    PictureBox3.Show()
                    ' Arguments go shunt first, matching the parameter order of QBges_PS.
                    Label9.Text = QBges_PS(X1p_ges, X2s_ges, R2, X2)

                    ' Second shunt-first solution with both transforming reactances reversed:
                    ' +115.47 in shunt and -86.6 in series for 200 Ω to 50 Ω.
                    X1p_trans = R1p_komp / QB_trans
                    X2s_trans = -R2s_komp * QB_trans
                    If Not X1p_komp + X1p_trans = 0 Then
                        X1p_ges = (X1p_komp * X1p_trans) / (X1p_komp + X1p_trans)
                    Else
                        X1p_ges = 10 ^ 99
                    End If
                    X2s_ges = X2s_komp + X2s_trans
                    If X1p_ges = 10 ^ 99 And X2s_ges < 0 Then
                        Label10.Text = ""
                        Label11.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.CsL0
                    ElseIf X1p_ges = 10 ^ 99 And X2s_ges > 0 Then
                        Label10.Text = ""
                        Label11.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.LsC0
                    ElseIf X1p_ges = 10 ^ 99 And X2s_ges = 0 Then
                        Label10.Text = ""
                        Label11.Text = ""
                        PictureBox4.Image = My.Resources.C0L0
                    ElseIf X1p_ges < 0 And X2s_ges < 0 Then
                        Label10.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label11.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.CpCs
                    ElseIf X1p_ges < 0 And X2s_ges > 0 Then
                        Label10.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label11.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.CpLs
                    ElseIf X1p_ges > 0 And X2s_ges < 0 Then
                        Label10.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label11.Text = Cs_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.LpCs
                    ElseIf X1p_ges > 0 And X2s_ges > 0 Then
                        Label10.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label11.Text = Ls_Ausgabe(X2s_ges, omega)
                        PictureBox4.Image = My.Resources.LpLs
                    ElseIf X1p_ges > 0 And X2s_ges = 0 Then
                        Label10.Text = Lp_Ausgabe(X1p_ges, omega)
                        Label11.Text = ""
                        PictureBox4.Image = My.Resources.C0Lp
                    ElseIf X1p_ges < 0 And X2s_ges = 0 Then
                        Label10.Text = Cp_Ausgabe(X1p_ges, omega)
                        Label11.Text = ""
                        PictureBox4.Image = My.Resources.L0Cp
                    ElseIf X1p_ges = 0 Then
                    End If
                    PictureBox4.Show()
                    ' QB of the second shunt-first solution, against the same target values as the
                    ' first.
                    Label12.Text = QBges_PS(X1p_ges, X2s_ges, R2, X2)
                End If


            End If
        End If

    End Sub
End Class
