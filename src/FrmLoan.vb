Public Class FrmLoan

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Treats the rate as a yearly percentage, charged at one twelfth each month.
    ''' </summary>
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click

        Dim dblAmount, dblRate, dblPayment As Double
        Dim dblballance As Double
        Dim intCount As Integer = 0
        Dim intMonths, intYears As Integer
        Dim dblTotal As Double

        ' The function IsNumeric below tests the value of the string txtAmount.Text to see if it is a number and if so returns a Boolean value if true
        ' The result from that function is then tested. If the test is true, accept text box value into dblAmount
        If IsNumeric(txtAmount.Text) Then
            ' The text becomes a Double by implicit conversion.
            dblAmount = txtAmount.Text
        Else
            MsgBox("Please enter a number for the amount.")
            txtAmount.Clear()
            txtAmount.Focus()
            Return
        End If

        ' The function IsNumeric below tests the value of the string txtRate.Text to see if it is a number and if so returns a Boolean value if true
        ' The result from that function is then tested. If the test is true, accept text box value into dblRate
        If IsNumeric(txtRate.Text) Then
            dblRate = txtRate.Text
        Else
            MsgBox("Please enter a number for the amount.")
            txtRate.Clear()
            txtRate.Focus()
            Return
        End If

        ' The function IsNumeric below tests the value of the string txtPayment.Text to see if it is a number and if so returns a Boolean value if true
        'The result from that function is then tested. If the test is true, accept text box value into dblPayment
        If IsNumeric(txtPayment.Text) Then
            dblPayment = txtPayment.Text
        Else
            MsgBox("Please enter a number for the amount.")
            txtPayment.Clear()
            txtPayment.Focus()
            Return
        End If

        ' Intialize the balance variable
        dblballance = dblAmount

        txtSchedule.Clear()
        lblTotal.Text = ""

        ' If monthly payment is not more than interest nothing will be paid back so ...
        If dblballance > 0 AndAlso dblPayment <= (dblballance * dblRate / 100) / 12 Then
            ' A payment no larger than the first month's interest never shrinks the balance, so
            ' the loop would never end. For 10000 at 12%, 100 is refused.
            MsgBox("You'll never pay it off that way.")
        Else
            ' While ballance larger than zero, calculate schedule
            While dblballance > 0
                ' balance = balance + interest - payment
                dblballance = dblballance + (dblballance * dblRate / 100) / 12 - dblPayment
                intCount = intCount + 1
                If dblballance > 0 Then
                    ' For a count of 14 this shows 1 year and 2 months.
                    intMonths = intCount Mod 12
                    intYears = intCount \ 12
                    txtSchedule.Text = txtSchedule.Text & "After " & intYears & " year(s) and " & intMonths & " month(s), you still owe " & Format(dblballance, "Currency") & vbCrLf
                Else
                    intMonths = intCount Mod 12
                    intYears = intCount \ 12
                    ' Shows zero in place of the negative overpaid balance.
                    txtSchedule.Text = txtSchedule.Text & "After " & intYears & " year(s) and " & intMonths & " month(s), you still owe " & Format(0, "Currency") & vbCrLf
                End If
            End While

            ' total money paid = monthly payment*number of months
            dblTotal = dblPayment * intCount + dblballance
            ' The last balance is zero or negative, so adding it takes the overpaid part of the
            ' final payment off the total. For 1000 at 0% paid at 300 a month, 4 × 300 − 200 gives
            ' 1000.
            lblTotal.Text = "Altogether paid " & Format(dblTotal, "Currency")
        End If

    End Sub

End Class
