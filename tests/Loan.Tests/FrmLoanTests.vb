' Forms built on several test threads at once crash Mono, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives FrmLoan as its user does: fills the three fields, presses the button and reads the schedule and the total.
''' </summary>
Public Class FrmLoanTests
    Implements IDisposable

    Private ReadOnly frm As New FrmLoan()
    ' The forms that opened beside frm while an action ran, each closed by the test.
    Private ReadOnly opened As New List(Of Form)

    Public Sub New()
        CultureInfo.CurrentCulture = New CultureInfo("en-US")
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    Private Function Field(name As String) As Control
        Return frm.Controls(name)
    End Function

    Private Function ScheduleLines() As String()
        Return Field("txtSchedule").Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' Runs the action while a timer closes every other form that opens, such as a message box, and keeps it in opened.
    Private Sub ClosingOtherForms(action As Action)
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each other As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot frm).ToList()
                                            opened.Add(other)
                                            other.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
    End Sub

    Private Sub Calculate(amount As String, rate As String, payment As String)
        Field("txtAmount").Text = amount
        Field("txtRate").Text = rate
        Field("txtPayment").Text = payment
        ' Pressing the button moves the focus to it, as a click does.
        Field("btnCalculate").Focus()
        ClosingOtherForms(Sub() CType(Field("btnCalculate"), Button).PerformClick())
    End Sub

    ' The text of the one message box that opened; Mono's box keeps it in a private field.
    Private Function Message() As String
        Dim box As Form = Assert.Single(opened)
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    <Fact>
    Public Sub StartOpensTheLoanCalculator()
        ClosingOtherForms(Sub() GetType(FrmLoan).Assembly.EntryPoint.Invoke(Nothing, New Object() {}))

        Dim started As Form = Assert.Single(opened)
        Assert.IsType(Of FrmLoan)(started)
        Assert.Equal("Loan Calculator", started.Text)
    End Sub

    <Fact>
    Public Sub ShowsTheMonthlyScheduleAndTheTotal()
        Calculate("10000", "12", "2000")

        Assert.Empty(opened)
        Dim lines As String() = ScheduleLines()
        Assert.Equal(6, lines.Length)
        Assert.Equal("After 0 year(s) and 1 month(s), you still owe $8,100.00", lines(0))
        Assert.Equal("After 0 year(s) and 6 month(s), you still owe $0.00", lines(5))
        Assert.Equal("Altogether paid $10,311.17", Field("lblTotal").Text)
    End Sub

    <Fact>
    Public Sub SplitsMonthsIntoYearsAndTakesTheOverpaidPartOffTheTotal()
        Calculate("4000", "0", "300")

        Dim lines As String() = ScheduleLines()
        Assert.Equal(14, lines.Length)
        Assert.Equal("After 1 year(s) and 0 month(s), you still owe $400.00", lines(11))
        Assert.Equal("After 1 year(s) and 2 month(s), you still owe $0.00", lines(13))
        Assert.Equal("Altogether paid $4,000.00", Field("lblTotal").Text)
    End Sub

    <Fact>
    Public Sub RefusesAPaymentNoLargerThanTheFirstMonthsInterest()
        ' A schedule shown before is cleared, its total too.
        Calculate("10000", "12", "2000")
        Calculate("10000", "12", "100")

        Assert.Equal("You'll never pay it off that way.", Message())
        Assert.Empty(ScheduleLines())
        Assert.Equal("", Field("lblTotal").Text)
    End Sub

    <Theory>
    <InlineData("txtAmount", "ten thousand", "12", "2000")>
    <InlineData("txtRate", "10000", "twelve", "2000")>
    <InlineData("txtPayment", "10000", "12", "lots")>
    Public Sub RefusesAFieldThatIsNoNumber(name As String, amount As String, rate As String, payment As String)
        Calculate(amount, rate, payment)

        Assert.Equal("Please enter a number for the amount.", Message())
        Assert.Equal("", Field(name).Text)
        Assert.Same(Field(name), frm.ActiveControl)
        Assert.Empty(ScheduleLines())
        Assert.Equal("", Field("lblTotal").Text)
    End Sub

End Class
