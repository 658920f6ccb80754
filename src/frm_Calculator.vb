' A calculator form with two independent engines that share only textbox1. Clicks on the on-form
' buttons edit textbox1 directly, keep the left operand in valHolder1 and the pending operator
' name in calcFunc, and CalculateTotals applies it, shows the result and, when it is finite,
' copies it into the public tutar. Keys on the Resco touch keyboard are split into digits and
' named operations, build numbers arithmetically in m_dSecondNumber, apply the pending operator
' through the Operator property, and write their readout into the text of the keyboard's first
' key. The Display key copies the keypad value into textbox1 so the button path can go on with it.
' A timer keeps a clock label current and is stopped when the form closes.
Imports System.ComponentModel
Imports Resco.Controls.Keyboard

Public Class frm_Calculator

    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Left operand and running result of the button path; CalculateTotals folds each new entry
    ''' into it.
    ''' </summary>
    Dim valHolder1 As Double
    ''' <summary>
    ''' Right operand, read from textbox1 at the moment CalculateTotals runs.
    ''' </summary>
    Dim valHolder2 As Double
    ''' <summary>
    ''' Scratch value for the one-operand keys, which rewrite textbox1 in place.
    ''' </summary>
    Dim tmpValue As Double
    Dim Memory As Double
    ''' <summary>
    ''' True once the current entry holds a decimal point; backspace, clear and operator keys reset
    ''' it so the next entry can take a point again.
    ''' </summary>
    Dim hasDecimal As Boolean
    ''' <summary>
    ''' True while textbox1 shows a computed result: the next digit replaces the text instead of
    ''' appending, and an operator key only swaps the pending operator.
    ''' </summary>
    Dim inputStatus As Boolean
    Dim clearText As Boolean
    ''' <summary>
    ''' Name of the pending operation (Add, Subtract, Multiply, Divide, PowerOf); empty means no
    ''' operator is pending.
    ''' </summary>
    Dim calcFunc As String
    ''' <summary>
    ''' Last finite result of the button path as a Decimal, readable by the caller after the form
    ''' closes; it stays 0 until CalculateTotals runs.
    ''' </summary>
    Public tutar As Decimal
    Private sayi As Integer

 
    ''' <summary>
    ''' Appends the button's digit to the entry or, when a result is shown, starts a new entry with
    ''' it and clears inputStatus; the cmd1 to cmd9 handlers below follow the same pattern.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd6.Click

        If inputStatus = False Then
            textbox1.Text += Me.cmd6.Text
        Else
            textbox1.Text = Me.cmd6.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmdBackspace_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdBackspace.Click

        If textbox1.Text.Length > 0 Then
            Dim index As String = textbox1.Text(textbox1.Text.Length - 1)
            ' A removed point is no longer in the entry, so hasDecimal is cleared to let
            ' cmdDecimal add one again.
            If index = "." Then hasDecimal = False
            ' erase the last character
            Dim numChars As Integer = textbox1.Text.Length
            textbox1.Text = textbox1.Text.Remove(numChars - 1, 1)
        End If
    End Sub
     
    ''' <summary>
    ''' Clears only the current entry; valHolder1 and calcFunc stay, so the pending operation
    ''' continues with the next entry.
    ''' </summary>
    Private Sub cmdClearEntry_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdClearEntry.Click
        textbox1.Text = String.Empty
        hasDecimal = False
    End Sub
     
    ''' <summary>
    ''' Resets the button path's operands and operator; inputStatus and tutar are left as they are.
    ''' </summary>
    Private Sub cmdClearAll_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdClearAll.Click
        textbox1.Text = String.Empty
        valHolder1 = 0
        valHolder2 = 0
        calcFunc = String.Empty
        hasDecimal = False
    End Sub
     
    Private Sub cmd7_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd7.Click
        If inputStatus = False Then
            textbox1.Text += Me.cmd7.Text
        Else
            textbox1.Text = Me.cmd7.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmd8_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd8.Click


         If inputStatus = False Then
            textbox1.Text += Me.cmd8.Text
        Else
            textbox1.Text = Me.cmd8.Text
            inputStatus = False
        End If

    End Sub
     
    Private Sub cmd9_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd9.Click

         If inputStatus = False Then
            textbox1.Text += Me.cmd9.Text
        Else
            textbox1.Text = Me.cmd9.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmdDivide_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdDivide.Click
        If textbox1.Text.Length <> 0 Then
            ' The first operator stores the entry and empties the box. A later one first evaluates
            ' the pending operation, so 2 + 3 * shows 5 and then waits for the multiplier. While a
            ' result is shown, an operator only replaces the pending one.
            If calcFunc = String.Empty Then
                valHolder1 = CDbl(textbox1.Text)
                textbox1.Text = String.Empty
            ElseIf inputStatus = False Then
                Call CalculateTotals()
            End If
            calcFunc = "Divide"
            hasDecimal = False
        End If
    End Sub
     
    ''' <summary>
    ''' Same operator pattern as cmdDivide_Click; CalculateTotals later raises valHolder1 to the
    ''' power of the next entry with ^, so 2 ^ 10 = gives 1024.
    ''' </summary>
    Private Sub cmdPowerOf_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdPowerOf.Click

        If textbox1.Text.Length <> 0 Then
            If calcFunc = String.Empty Then
                valHolder1 = CDbl(textbox1.Text)
                textbox1.Text = String.Empty
            ElseIf inputStatus = False Then
                Call CalculateTotals()
            End If
            calcFunc = "PowerOf"
            hasDecimal = False
        End If
    End Sub
     
    Private Sub cmd4_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd4.Click

        If inputStatus = False Then
            textbox1.Text += Me.cmd4.Text
        Else
            textbox1.Text = Me.cmd4.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmd5_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd5.Click
        If inputStatus = False Then
            textbox1.Text += Me.cmd5.Text
        Else
            textbox1.Text = Me.cmd5.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmdMultiply_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdMultiply.Click

        If textbox1.Text.Length <> 0 Then
            If calcFunc = String.Empty Then
                valHolder1 = CDbl(textbox1.Text)
                textbox1.Text = String.Empty
            ElseIf inputStatus = False Then
                Call CalculateTotals()
            End If
            calcFunc = "Multiply"
            hasDecimal = False
        End If
    End Sub
     
    ''' <summary>
    ''' Takes the square root of the entry in place without touching valHolder1 or calcFunc, so the
    ''' root becomes the operand of any pending operation; Math.Sqrt gives NaN for a negative entry.
    ''' </summary>
    Private Sub cmdSqrRoot_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdSqrRoot.Click

        If textbox1.Text.Length <> 0 Then
            tmpValue = CDbl(textbox1.Text)
            tmpValue = Math.Sqrt(tmpValue)
            textbox1.Text = CStr(tmpValue)
            hasDecimal = False
        End If
    End Sub
     
    Private Sub cmd1_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd1.Click
        If inputStatus = False Then
            textbox1.Text += Me.cmd1.Text
        Else
            textbox1.Text = Me.cmd1.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmd2_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd2.Click
        If inputStatus = False Then
            textbox1.Text += Me.cmd2.Text
        Else
            textbox1.Text = Me.cmd2.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmd3_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd3.Click
        If inputStatus = False Then
            textbox1.Text += Me.cmd3.Text
        Else
            textbox1.Text = Me.cmd3.Text
            inputStatus = False
        End If
    End Sub
     
    Private Sub cmdSubtract_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdSubtract.Click
        If textbox1.Text.Length <> 0 Then
            If calcFunc = String.Empty Then
                valHolder1 = CDbl(textbox1.Text)
                textbox1.Text = String.Empty
            ElseIf inputStatus = False Then
                Call CalculateTotals()
            End If
            calcFunc = "Subtract"
            hasDecimal = False
        End If
    End Sub
     
    ''' <summary>
    ''' Replaces the entry with its reciprocal in the same way, so 4 becomes 0.25; an entry of 0
    ''' gives infinity under Double division.
    ''' </summary>
    Private Sub cmdInverse_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdInverse.Click

        If textbox1.Text.Length <> 0 Then
            tmpValue = CDbl(textbox1.Text)
            tmpValue = 1 / tmpValue
            textbox1.Text = CStr(tmpValue)
            hasDecimal = False
        End If
    End Sub
     
    ''' <summary>
    ''' A zero is taken only after at least one character of an entry being typed, so an entry
    ''' cannot start with 0 and a 0 pressed while a result is shown is ignored; fractions below 1
    ''' begin through cmdDecimal's "0.".
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmd0.Click
        If inputStatus = False Then
            If textbox1.Text.Length >= 1 Then
                Me.textbox1.Text &= cmd0.Text
            End If
        End If
    End Sub
     
    Private Sub cmdSign_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdSign.Click

        ' Negation works only on an entry being typed; a shown result is left as it is.
        If inputStatus = True Then Exit Sub
        If textbox1.Text.Length > 0 Then
            tmpValue = CDbl(textbox1.Text) * -1
            textbox1.Text = CStr(tmpValue)
        End If
    End Sub
     
    Private Sub cmdDecimal_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdDecimal.Click
        ' On empty text the point is typed as "0."; a lone "0" takes no point, and hasDecimal
        ' blocks a second point in one entry.
        If inputStatus = True Then Exit Sub
        If hasDecimal = False Then
            If textbox1.Text.Length > 0 Then
                If textbox1.Text = "0" Then
                    Exit Sub
                Else
                    textbox1.Text += Me.cmdDecimal.Text
                    hasDecimal = True
                End If
            Else
                textbox1.Text = "0."
                hasDecimal = True
            End If
        End If

    End Sub
     
    ''' <summary>
    ''' Traced through the shared pattern: 7, +, 5, = stores valHolder1 = 7, reads valHolder2 = 5,
    ''' and leaves 12 in textbox1 and in tutar.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdAdd.Click
        If textbox1.Text.Length <> 0 Then
            If calcFunc = String.Empty Then
                valHolder1 = CDbl(textbox1.Text)
                textbox1.Text = String.Empty
            ElseIf inputStatus = False Then
                Call CalculateTotals()
            End If
            calcFunc = "Add"
            hasDecimal = False
        End If
    End Sub
     
    Private Sub cmdEqual_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles cmdEqual.Click
        ' Exits when no operator has been chosen.
        If textbox1.Text.Length = 0 OrElse calcFunc = String.Empty Then Exit Sub
        ' Clearing calcFunc afterwards makes a second = do nothing and lets the next operator key
        ' start a new chain, since an empty calcFunc copies the shown result into valHolder1.
        Call CalculateTotals()
        calcFunc = ""
        hasDecimal = False

    End Sub
     
    ''' <summary>
    ''' Reads the entry as valHolder2, folds it into valHolder1 with the pending operator and writes
    ''' the result back to textbox1. Setting inputStatus makes the following digit start a fresh
    ''' entry and lets a following operator key only replace calcFunc.
    ''' </summary>
    Private Sub CalculateTotals()
        valHolder2 = CDbl(textbox1.Text)
        Select Case calcFunc
            Case "Add"
                valHolder1 += valHolder2
            Case "Subtract"
                valHolder1 -= valHolder2
            Case "Divide"
                valHolder1 /= valHolder2
            Case "Multiply"
                valHolder1 *= valHolder2
            Case "PowerOf"
                valHolder1 = valHolder1 ^ valHolder2
        End Select
        textbox1.Text = CStr(valHolder1)
        ' tutar is set only here, so results reached through the touch keypad do not change it. An
        ' infinite or NaN result, as from x / 0, has no Decimal form and leaves tutar as it was.
        If Not Double.IsInfinity(valHolder1) AndAlso Not Double.IsNaN(valHolder1) Then tutar = CDec(textbox1.Text)
        inputStatus = True
    End Sub

     

    ''' <summary>
    ''' Both close buttons only close the form; the result reaches the caller through tutar.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

 

     

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' On each Timer1 tick the clock label gets the current time and the title label is rewritten.
    ''' </summary>
    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lbl_Saat.Text = Now.ToLongTimeString()
        lbl_baslik.Text = " Hesap Makinası"
    End Sub



    ''' <summary>
    ''' The timer is stopped and disposed before the form goes away, so no further tick writes to
    ''' its labels.
    ''' </summary>
    Private Sub frm_Calculator_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer1.Enabled = False
        Timer1.Dispose()
    End Sub

    ''' <summary>
    ''' Left operand of the keypad path, filled when an operator key is pressed.
    ''' </summary>
    Private m_dFirstNumber As Double = 0
    ''' <summary>
    ''' Number being typed on the keypad; after Enter it holds the result, and Calculate reads it as
    ''' the right operand.
    ''' </summary>
    Private m_dSecondNumber As Double = 0
    Private m_dMemory As Double = 0
    ''' <summary>
    ''' Set once a complete value (a result or recalled memory) is shown, so the next digit or comma
    ''' clears the calculator and starts a new number.
    ''' </summary>
    Private m_EnterPressed As Boolean = False
    ''' <summary>
    ''' While true, digits are added as fractions after the point instead of shifting the number
    ''' left.
    ''' </summary>
    Private m_bExponent As Boolean = False
    ''' <summary>
    ''' Divisor for the next fractional digit: 10 for tenths, then 100, and so on.
    ''' </summary>
    Private m_Exponent As Double = 10

    Private Enum OperatorType
        ''' <summary>
        ''' None makes Calculate return the entry unchanged.
        ''' </summary>
        None
        Plus
        Minus
        Multiply
        Divide
    End Enum

    Private m_Operator As OperatorType = OperatorType.None

    ''' <summary>
    ''' Assigning an operator first folds the pending one into the entry, then makes that the left
    ''' operand through OnOperatorChanged. For 2 Plus 3 Multiply, the Multiply assignment computes 2
    ''' + 3 = 5, moves 5 into m_dFirstNumber and shows 0 while the multiplier is typed.
    ''' </summary>
    Private Property [Operator]() As OperatorType

        Get
            Return m_Operator
        End Get
        Set(ByVal value As OperatorType)
            m_dSecondNumber = Calculate()
            m_Operator = value
            OnOperatorChanged()
        End Set
    End Property

    ''' <summary>
    ''' The setter has already evaluated any pending operator into the entry; this moves the entry
    ''' into m_dFirstNumber and starts a new entry at 0.
    ''' </summary>
    Private Sub OnOperatorChanged()
        m_dFirstNumber = m_dSecondNumber
        m_dSecondNumber = 0.0
        m_bExponent = False
        m_EnterPressed = False
        Display("0")
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Display must come after InitializeComponent because it writes into CustomKeyboard1's
        ' layout; it puts 0 on the keypad screen at start.
        textbox1.Text = ""
        ' Add any initialization after the InitializeComponent() call.
        Display("0")

    End Sub
     

    Private Sub customKeyboard1_KeyboardKeyUp(ByVal sender As System.Object, ByVal e As Resco.Controls.Keyboard.KeyPressedEventArgs) Handles CustomKeyboard1.KeyboardKeyUp
        ' Keys flagged as irregular are the named operations, dispatched by KeyText; every other
        ' key is taken as a digit, so its Text must parse as an integer.
        If e.Key.IsIrregularKey Then
            OperationKeyUp(e.Key)
        Else
            NumberKeyUp(e.Key)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the key's KeyText; a name not matched here does nothing.
    ''' </summary>
    Private Sub OperationKeyUp(ByVal aKeyDescriptor As Resco.Controls.Keyboard.KeyDescriptor)
        If (aKeyDescriptor.KeyText.Equals("Display")) Then
            ' Hands the keypad value, in the keypad screen's format, to textbox1 for the button
            ' path, and sets hasDecimal from whether that text holds a point.
            textbox1.Text = SecondNumberToString()
            hasDecimal = textbox1.Text.Contains(".")
        ElseIf (aKeyDescriptor.KeyText.Equals("MPlus")) Then
            ' Adds the entry to memory; Display then appends the M marker while memory is
            ' non-zero.
            m_dMemory += m_dSecondNumber
            m_EnterPressed = True 'whole number was written
            RefreshCalc()
        ElseIf (aKeyDescriptor.KeyText.Equals("MR")) Then
            m_dSecondNumber = m_dMemory
            m_EnterPressed = True 'whole number was written
            RefreshCalc()
        ElseIf (aKeyDescriptor.KeyText.Equals("MC")) Then
            m_dMemory = 0.0
            RefreshCalc()
        ElseIf (aKeyDescriptor.KeyText.Equals("CE")) Then
            ' Clears only the entry; the left operand and operator stay pending.
            m_dSecondNumber = 0.0
            Display("0")
            m_bExponent = False
            m_EnterPressed = False
        ElseIf (aKeyDescriptor.KeyText.Equals("C")) Then
            ' ClearCalculator keeps m_dMemory, so memory survives a full clear.
            ClearCalculator()
            Display("0")
        ElseIf (aKeyDescriptor.KeyText.Equals("Enter")) Then
            m_dSecondNumber = Calculate()
            m_dFirstNumber = 0
            ' Assigned to the field, not the Operator property, so OnOperatorChanged does not run
            ' and the result stays in m_dSecondNumber and on the display.
            m_Operator = OperatorType.None
            m_EnterPressed = True
            RefreshCalc()
        ElseIf (aKeyDescriptor.KeyText.Equals("Plus")) Then
            [Operator] = OperatorType.Plus
        ElseIf (aKeyDescriptor.KeyText.Equals("Minus")) Then
            [Operator] = OperatorType.Minus
        ElseIf (aKeyDescriptor.KeyText.Equals("Multiply")) Then
            [Operator] = OperatorType.Multiply
        ElseIf (aKeyDescriptor.KeyText.Equals("Divide")) Then
            [Operator] = OperatorType.Divide
        ElseIf (aKeyDescriptor.KeyText.Equals("PlusMinus")) Then
            ' Later digits follow the sign, because NumberKeyUp adds them with the value's own
            ' sign: -3 then 4 gives -34.
            m_dSecondNumber *= -1
            RefreshCalc()
        ElseIf (aKeyDescriptor.KeyText.Equals("Comma")) Then
            ' A comma after a finished value starts a new number. The comma sets only the
            ' fractional state and redraws nothing, and the format drops trailing zeros, so the
            ' point appears once a non-zero fractional digit arrives.
            If (m_EnterPressed) Then
                ClearCalculator()
            End If
            If (Not m_bExponent) Then
                m_bExponent = True
                m_Exponent = 10
            End If

        End If
    End Sub

    ''' <summary>
    ''' Applies m_Operator to the two operands in Double arithmetic without changing any field; with
    ''' no operator it returns the entry. Division by zero gives infinity or NaN rather than
    ''' throwing.
    ''' </summary>
    Private Function Calculate() As Double
        Select Case m_Operator
            Case OperatorType.Plus
                Return m_dFirstNumber + m_dSecondNumber
            Case OperatorType.Minus
                Return m_dFirstNumber - m_dSecondNumber
            Case OperatorType.Multiply
                Return m_dFirstNumber * m_dSecondNumber
            Case OperatorType.Divide
                Return m_dFirstNumber / m_dSecondNumber
            Case Else
                Return m_dSecondNumber
        End Select
    End Function

    ''' <summary>
    ''' Resets every keypad field except m_dMemory and does not redraw; callers refresh the screen
    ''' themselves.
    ''' </summary>
    Private Sub ClearCalculator()
        m_dFirstNumber = 0
        m_dSecondNumber = 0
        m_bExponent = False
        m_Exponent = 10
        m_EnterPressed = False
        m_Operator = OperatorType.None
    End Sub

    ''' <summary>
    ''' Adds one digit to m_dSecondNumber arithmetically rather than appending text.
    ''' </summary>
    Private Sub NumberKeyUp(ByVal aKeyDescriptor As Resco.Controls.Keyboard.KeyDescriptor)
        If m_EnterPressed Then
            ClearCalculator()
        End If

        Dim maxdigit As Double = Math.Abs(m_dSecondNumber)
        Dim strmaxdigit As String = maxdigit.ToString()
        ' The length cap is measured on the absolute value's text. Without a point, an 8-character
        ' value such as 12345678 takes no more digits. With a point the limit is 9 characters, as
        ' in 1.2345678, so the point itself is counted.
        If ((strmaxdigit.IndexOf("."c) < 0) And (strmaxdigit.Length >= 8)) Or ((strmaxdigit.IndexOf("."c) > 0) And (strmaxdigit.Length >= 9)) Then    '*** max 7  digit ve . dahil 8  digit
            Return
        End If

        Dim number As Integer = Convert.ToInt32(aKeyDescriptor.Text)
        ' dSign makes new digits extend the magnitude in the value's own sign.
        Dim dSign As Double = Convert.ToDouble(IIf(m_dSecondNumber < 0, -1D, 1D))
        ' Fraction mode: 3, Comma, 5, 2 gives 3 + 5/10 = 3.5, then 3.5 + 2/100 = 3.52, with
        ' m_Exponent growing 10, 100, 1000. Whole mode shifts left: 12 then 3 gives 12 × 10 + 3 =
        ' 123.
        If m_bExponent Then
            m_dSecondNumber += (number / m_Exponent) * dSign
            m_Exponent *= 10
        Else
            m_dSecondNumber *= 10
            m_dSecondNumber += (number * dSign)
        End If
        RefreshCalc()
    End Sub

    Private Sub RefreshCalc()
        Display(SecondNumberToString())
    End Sub

    Private Function SecondNumberToString() As String
        ' Shows at most seven decimal places and drops trailing zeros and a bare point, so 3.5
        ' stays 3.5 and 2.0 shows as 2.
        Return String.Format("{0:0.#######}", m_dSecondNumber)
    End Function

    ''' <summary>
    ''' The keypad has no separate screen: the text goes into the first key of the first layout. A
    ''' trailing " M" marks non-zero memory; otherwise three spaces are appended.
    ''' </summary>
    Private Sub Display(ByVal aTextOnDisplay As String)
        Dim textToDisplay As New Text.StringBuilder
        textToDisplay.Append(aTextOnDisplay)
        If (Not m_dMemory = 0) Then
            textToDisplay.Append(" M")
        Else
            textToDisplay.Append("   ")
        End If

        CustomKeyboard1.KeyboardLayouts(0).KeyDescriptors(0).Text = textToDisplay.ToString()

    End Sub


End Class
