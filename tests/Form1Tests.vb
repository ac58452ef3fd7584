Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports NUnit.Framework

''' <summary>
''' Drives Form1 as a user would: opens it, fills TextBox1-5 (R1, X1, R2, X2, f in MHz), clicks
''' Berechnen or presses Enter, and reads the result labels and pictures.
''' </summary>
<TestFixture>
Public Class Form1Tests
    ''' <summary>
    ''' The form under test. Each test opens a fresh one through Open, and the TearDown closes and
    ''' disposes it, so no input or result text carries over from one test to the next.
    ''' </summary>
    Private Form As Form1

    Private Sub Open(culture As String)
        ' The culture is set on the current thread before the form is built, and the
        ' decimal-separator test relies on this. An empty name gives the invariant culture with
        ' "." as separator, while "de-DE" uses ",".
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        Form = New Form1()
        ' The form must be shown, because Button.PerformClick does nothing unless the button can
        ' be selected, and that requires it to be visible.
        Form.Show()
    End Sub

    <TearDown>
    Public Sub CloseForm()
        ' TearDown runs after every test, including failed ones, so every test must call Open
        ' first to set Form.
        Form.Close()
        Form.Dispose()
    End Sub

    Private Sub Enter(r1 As String, x1 As String, r2 As String, x2 As String, f As String)
        Form.TextBox1.Text = r1
        Form.TextBox2.Text = x1
        Form.TextBox3.Text = r2
        Form.TextBox4.Text = x2
        Form.TextBox5.Text = f
    End Sub

    ''' <summary>
    ''' The order is the result grid. Labels 1-3, 4-6, 7-9 and 10-12 form four groups, each with two
    ''' component values and a QB.
    ''' </summary>
    Private Function Results() As String()
        Return {Form.Label1.Text, Form.Label2.Text, Form.Label3.Text, Form.Label4.Text, Form.Label5.Text, Form.Label6.Text,
                Form.Label7.Text, Form.Label8.Text, Form.Label9.Text, Form.Label10.Text, Form.Label11.Text, Form.Label12.Text}
    End Function

    ''' <summary>
    ''' There is one picture per result group, in the same order as the label groups.
    ''' </summary>
    Private Function Pictures() As Boolean()
        Return {Form.PictureBox1.Visible, Form.PictureBox2.Visible, Form.PictureBox3.Visible, Form.PictureBox4.Visible}
    End Function

    ''' <summary>
    ''' Runs the action and closes every message box it opens (MsgBox is modal), returning their
    ''' texts. The text is read from Mono's message box form.
    ''' </summary>
    Private Function Messages(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' A Windows Forms timer ticks through the message loop, and a modal MsgBox keeps pumping
        ' that loop. So the handler runs while action is still blocked, and every 50 ms it closes
        ' whatever box is open, letting action go on.
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' The list is copied first because closing a form changes Application.OpenForms
                ' during enumeration. Any open form other than the one under test is treated as a
                ' message box.
                For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If open IsNot Form Then
                        texts.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(open)))
                        open.Close()
                    End If
                Next
            End Sub
        closer.Start()
        Try
            action()
        Finally
            ' The timer is stopped and disposed in Finally, so a failing action cannot leave it
            ' closing forms in later tests.
            closer.Stop()
            closer.Dispose()
        End Try
        Return texts
    End Function

    <Test>
    Public Sub StartShowsTitleAndNoResults()
        Open("")
        ' Before any calculation the title carries the version, all twelve labels are empty and
        ' all pictures are hidden.
        StringAssert.Contains("V2.01", Form.Text)
        Assert.That(Results(), Has.All.Empty)
        Assert.That(Pictures(), Has.All.False)
    End Sub

    <Test>
    Public Sub BerechnenShowsTheFourVariantsForTheDefaults()
        Open("")
        ' The text boxes keep their start values here. The expected strings fix both the computed
        ' values and their rounding and units.
        Form.Button1.PerformClick()
        Assert.That(Results(), [Is].EqualTo({"Ls = 24 nH", "Cp = 640.6 pF", "QB = 1.695", "Cs = 308.8 pF", "Lp = 618 nH", "QB = 3.612",
                                           "Cp = 649 pF", "Cs = 2.09 nF", "QB = 1.542", "Cp = 448.6 pF", "Cs = 255.1 pF", "QB = 1.542"}))
        Assert.That(Pictures(), Has.All.True)
        Assert.That({Form.PictureBox1.Image, Form.PictureBox2.Image, Form.PictureBox3.Image, Form.PictureBox4.Image}, Has.None.Null)
    End Sub

    <Test>
    Public Sub EnterInEachInputFieldComputes()
        Open("")
        ' OnKeyDown is protected on Control, so it is invoked by reflection to simulate a key
        ' press without a keyboard.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each field In {Form.TextBox1, Form.TextBox2, Form.TextBox3, Form.TextBox4, Form.TextBox5}
            ' Label3 is cleared for each field, so only that field's Enter can refill it. A letter
            ' key must leave it empty.
            Form.Label3.Text = ""
            onKeyDown.Invoke(field, {New KeyEventArgs(Keys.A)})
            Assert.That(Form.Label3.Text, [Is].Empty, field.Name)
            onKeyDown.Invoke(field, {New KeyEventArgs(Keys.Enter)})
            Assert.That(Form.Label3.Text, [Is].EqualTo("QB = 1.695"), field.Name)
        Next
    End Sub

    ''' <summary>
    ''' Each case holds one or more bad fields, and the single expected message is the first check
    ''' that fails. The last case, with every field bad, shows that R1 is checked first.
    ''' </summary>
    <TestCase("abc", "25", "60", "35", "10", "Zahlenformat des Realteils fehlerhaft!")>
    <TestCase("0", "25", "60", "35", "10", "nur positiver Wirkwiderstand zulässig!")>
    <TestCase("10", "abc", "60", "35", "10", "Zahlenformat des Blindanteils fehlerhaft!")>
    <TestCase("10", "25", "abc", "35", "10", "Zahlenformat der Zielimpedanz fehlerhaft!")>
    <TestCase("10", "25", "-60", "35", "10", "nur positiver Wirkwiderstand zulässig!")>
    <TestCase("10", "25", "60", "abc", "10", "Zahlenformat der Zielimpedanz fehlerhaft!")>
    <TestCase("10", "25", "60", "35", "abc", "Zahlenformat der Frequenzeingabe fehlerhaft!")>
    <TestCase("10", "25", "60", "35", "0", "Frequenzen nur positiv!")>
    <TestCase("abc", "abc", "-60", "abc", "0", "Zahlenformat des Realteils fehlerhaft!")>
    Public Sub BadInputReportsOnlyTheFirstErrorAndClearsTheResults(r1 As String, x1 As String, r2 As String, x2 As String, f As String, message As String)
        Open("")
        ' A valid calculation fills the results first. This way the empty asserts prove that an
        ' error clears them, not merely that it leaves them unwritten.
        Form.Button1.PerformClick()
        Enter(r1, x1, r2, x2, f)
        ' Exactly one message box may appear for the click.
        Assert.That(Messages(AddressOf Form.Button1.PerformClick), [Is].EqualTo({message}))
        Assert.That(Form.Fehlerflag, [Is].True)
        Assert.That(Results(), Has.All.Empty)
        Assert.That(Pictures(), Has.All.False)
    End Sub

    ''' <summary>
    ''' The typed separator belongs to the other culture. After the click each box shows the
    ''' culture's own separator, for example "7.5" becomes "7,5" under de-DE, and the calculation
    ''' succeeds.
    ''' </summary>
    <TestCase("de-DE", "7.5", "7,5")>
    <TestCase("", "7,5", "7.5")>
    Public Sub DecimalSeparatorIsRewrittenToTheCulturesOwn(culture As String, typed As String, parsed As String)
        Open(culture)
        Enter(typed, typed, typed, typed, typed)
        Form.Button1.PerformClick()
        Assert.That({Form.TextBox1.Text, Form.TextBox2.Text, Form.TextBox3.Text, Form.TextBox4.Text, Form.TextBox5.Text}, Has.All.EqualTo(parsed))
        Assert.That(Form.Fehlerflag, [Is].False)
        Assert.That(Form.Label3.Text, [Is].Not.Empty)
    End Sub

    <Test>
    Public Sub ConjugateMatchShowsAllPicturesAndNoValues()
        Open("")
        ' 50+j20 driving 50-j20 is already a conjugate match. No components are needed, so the
        ' values stay empty while all four pictures show.
        Enter("50", "20", "50", "-20", "10")
        Form.Button1.PerformClick()
        Assert.That(Results(), Has.All.Empty)
        Assert.That(Pictures(), Has.All.True)
    End Sub

    ''' <summary>
    ''' With X1 = X2 = 0 the parallel forms equal R1 and R2, so R1 &lt; R2 fills only the step-up
    ''' half and R1 &gt; R2 only the step-down half; the open-shunt value 10^99 leaves the plain L
    ''' network of Q = 2.
    ''' </summary>
    <TestCase("10", "50", "Ls = 318 nH", "Cp = 636.6 pF", "", "")>
    <TestCase("50", "10", "", "", "Cp = 636.6 pF", "Ls = 318 nH")>
    Public Sub OnlyOneHalfIsFilledWhenOneSideCannotBeReached(r1 As String, r2 As String, label1 As String, label2 As String, label7 As String, label8 As String)
        Open("")
        ' At 10 MHz with R1 = 10 and R2 = 50: Q = sqrt(50/10 - 1) = 2. Then Ls = Q·R1/ω =
        ' 20/(2π·10^7) ≈ 318 nH, and Cp = Q/(ω·R2) = 2/(2π·10^7·50) ≈ 636.6 pF.
        Enter(r1, "0", r2, "0", "10")
        Form.Button1.PerformClick()
        Assert.That({Form.Label1.Text, Form.Label2.Text, Form.Label7.Text, Form.Label8.Text}, [Is].EqualTo({label1, label2, label7, label8}))
        ' Both pictures and the QB label of a half follow whether that half received values.
        Assert.That(Pictures(), [Is].EqualTo({label1 <> "", label1 <> "", label7 <> "", label7 <> ""}))
        Assert.That(Form.Label3.Text = "", [Is].EqualTo(label1 = ""))
        Assert.That(Form.Label9.Text = "", [Is].EqualTo(label7 = ""))
    End Sub

    ''' <summary>The default impedances at other frequencies: Ls, Cp, Cs and Lp of the step-up half.</summary>
    <TestCase("0.1", "Ls = 2.44 µH", "Cp = 64.06 nF", "Cs = 30.88 nF", "Lp = 61.82 µH")>
    <TestCase("0.0001", "Ls = 2.44 mH", "Cp = 64.06 µF", "Cs = 30.88 µF", "Lp = 61.82 mH")>
    <TestCase("0.000001", "Ls = 244.48 mH", "Cp > 1000 µF", "Cs > 1000 µF!", "Lp > 1000 mH")>
    <TestCase("100000", "Ls = 0.002 nH", "Cp < 0,1 pF", "Cs < 0,1 pF!", "Lp < 1 nH")>
    Public Sub ComponentTextsUseTheUnitOfTheirRange(f As String, ls As String, cp As String, cs As String, lp As String)
        ' Only the frequency differs from the start values, and the component values scale
        ' inversely with it. f = 0.1 gives Ls = 2.44 µH, and f = 0.0001 gives a thousand times
        ' that, 2.44 mH. Outside the supported range the text becomes a bound such as "Lp < 1 nH".
        Open("")
        Form.TextBox5.Text = f
        Form.Button1.PerformClick()
        ' Labels 1, 2, 4 and 5 hold Ls, Cp, Cs and Lp of the step-up half.
        Assert.That({Form.Label1.Text, Form.Label2.Text, Form.Label4.Text, Form.Label5.Text}, [Is].EqualTo({ls, cp, cs, lp}))
    End Sub
End Class
