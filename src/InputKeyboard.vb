' Provides an on-screen keyboard control with four layouts (letters, shifted letters, digits and
' symbols), each built from a pair of index-aligned arrays of key values and key rectangles. A
' single shared instance is created when the class loads and is recreated on demand once it has
' been disposed. The shared Show, Hide and Toggle methods attach that instance to a form, docked
' along its bottom. Key-up events for the shift, num-lock and alt keys switch layouts through
' InputMode, and key-down on Enter hides the panel. Key descriptors are cached in shared arrays,
' so later instances reuse the objects built by the first one.
Imports Resco.Controls.Keyboard
Imports System.Drawing
Imports System.ComponentModel
Imports System
Imports System.Windows.Forms
Partial Public Class InputKeyboard
    Inherits CustomKeyboard

#Region "Custom Layouts"
    ''' <summary>
    ''' Entry i pairs with AlphaKeysBounds(i), giving 33 entries each. Strings become text keys and
    ''' Keys values become key codes. ShiftKey sits at the end of the second source line, but its
    ''' rectangle (1, 89) places it at the start of the third visual row.
    ''' </summary>
    Private Shared AlphaKeys() As Object = {Keys.Q, Keys.W, Keys.E, Keys.R, Keys.T, Keys.Y, "ü", "i", "ö", Keys.P, _
                                            Keys.A, "ş", Keys.D, Keys.F, "ğ", Keys.H, Keys.J, Keys.K, Keys.L, Keys.ShiftKey, _
                                            Keys.Z, Keys.X, "ç", Keys.V, Keys.B, Keys.N, Keys.M, Keys.Back, _
                                            Keys.NumLock, Keys.Space, Keys.Alt, ".", Keys.Enter}
    ''' <summary>
    ''' Rows sit at y 8, 48, 89 and 129, all 31 high. Letter keys are 22 wide with a 24-pixel pitch,
    ''' so Q is at x 1, W at 25 and P at 217. The second row is indented to x 13.
    ''' </summary>
    Private Shared AlphaKeysBounds() As Rectangle = {New Rectangle(1, 8, 22, 31), New Rectangle(25, 8, 22, 31), New Rectangle(49, 8, 22, 31), New Rectangle(73, 8, 22, 31), New Rectangle(97, 8, 22, 31), _
                                                    New Rectangle(121, 8, 22, 31), New Rectangle(145, 8, 22, 31), New Rectangle(169, 8, 22, 31), New Rectangle(193, 8, 22, 31), New Rectangle(217, 8, 22, 31), _
                                                    New Rectangle(13, 48, 22, 31), New Rectangle(37, 48, 22, 31), New Rectangle(61, 48, 22, 31), New Rectangle(85, 48, 22, 31), New Rectangle(109, 48, 22, 31), _
                                                    New Rectangle(133, 48, 22, 31), New Rectangle(157, 48, 22, 31), New Rectangle(181, 48, 22, 31), New Rectangle(205, 48, 22, 31), New Rectangle(1, 89, 30, 31), _
                                                     New Rectangle(37, 89, 22, 31), New Rectangle(61, 89, 22, 31), New Rectangle(85, 89, 22, 31), New Rectangle(109, 89, 22, 31), New Rectangle(133, 89, 22, 31), _
                                                    New Rectangle(157, 89, 22, 31), New Rectangle(181, 89, 22, 31), New Rectangle(209, 89, 30, 31), New Rectangle(1, 129, 58, 31), New Rectangle(61, 129, 39, 31), _
                                                    New Rectangle(101, 129, 39, 31), New Rectangle(141, 129, 39, 31), New Rectangle(181, 129, 58, 31)}

    ''' <summary>
    ''' Index-aligned with NumericKeysBounds at 27 entries. Alt here opens the symbols layout.
    ''' </summary>
    Private Shared NumericKeys() As Object = {Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9, Keys.D0, _
                                              "$", "!", "~", "&", "=", "#", Keys.Alt, ".", "_", "-", _
                                               "+", Keys.Back, Keys.NumLock, Keys.Space, "@", ".", Keys.Enter}
    Private Shared NumericKeysBounds() As Rectangle = {New Rectangle(1, 8, 22, 31), New Rectangle(25, 8, 22, 31), New Rectangle(49, 8, 22, 31), New Rectangle(73, 8, 22, 31), New Rectangle(97, 8, 22, 31), _
                                                    New Rectangle(121, 8, 22, 31), New Rectangle(145, 8, 22, 31), New Rectangle(169, 8, 22, 31), New Rectangle(193, 8, 22, 31), New Rectangle(217, 8, 22, 31), _
                                                    New Rectangle(13, 48, 34, 31), New Rectangle(49, 48, 34, 31), New Rectangle(85, 48, 34, 31), New Rectangle(121, 48, 34, 31), New Rectangle(157, 48, 34, 31), _
                                                    New Rectangle(193, 48, 34, 31), New Rectangle(1, 89, 30, 31), New Rectangle(39, 89, 40, 31), New Rectangle(80, 89, 40, 31), New Rectangle(121, 89, 40, 31), _
                                                     New Rectangle(162, 89, 40, 31), New Rectangle(209, 89, 30, 31), New Rectangle(1, 129, 58, 31), New Rectangle(61, 129, 39, 31), _
                                                    New Rectangle(101, 129, 39, 31), New Rectangle(141, 129, 39, 31), New Rectangle(181, 129, 58, 31)}


    ''' <summary>
    ''' Shares the numeric layout's lower rows and rectangles, but NumLock and Alt trade places, so
    ''' the same positions lead back to the digits or on to the letters.
    ''' </summary>
    Private Shared SymbolsKeys() As Object = {"`", "|", "{", "}", "?", "%", "^", "*", "/", "'", _
                                                "$", "!", "~", "&", "=", "#", Keys.NumLock, ".", "_", "-", _
                                               "+", Keys.Back, Keys.Alt, Keys.Space, "@", ".", Keys.Enter}
    Private Shared SymbolsKeysBounds() As Rectangle = {New Rectangle(1, 8, 22, 31), New Rectangle(25, 8, 22, 31), New Rectangle(49, 8, 22, 31), New Rectangle(73, 8, 22, 31), New Rectangle(97, 8, 22, 31), _
                                                    New Rectangle(121, 8, 22, 31), New Rectangle(145, 8, 22, 31), New Rectangle(169, 8, 22, 31), New Rectangle(193, 8, 22, 31), New Rectangle(217, 8, 22, 31), _
                                                    New Rectangle(13, 48, 34, 31), New Rectangle(49, 48, 34, 31), New Rectangle(85, 48, 34, 31), New Rectangle(121, 48, 34, 31), New Rectangle(157, 48, 34, 31), _
                                                    New Rectangle(193, 48, 34, 31), New Rectangle(1, 89, 30, 31), New Rectangle(39, 89, 40, 31), New Rectangle(80, 89, 40, 31), New Rectangle(121, 89, 40, 31), _
                                                    New Rectangle(162, 89, 40, 31), New Rectangle(209, 89, 30, 31), New Rectangle(1, 129, 58, 31), New Rectangle(61, 129, 39, 31), _
                                                    New Rectangle(101, 129, 39, 31), New Rectangle(141, 129, 39, 31), New Rectangle(181, 129, 58, 31)}
#End Region

    ''' <summary>
    ''' Each value doubles as the index into the base KeyboardLayouts collection, which the
    ''' constructor fills in this order and InputMode casts to and from.
    ''' </summary>
    Public Enum InputModeType
        Alpha = 0
        AlphaShift = 1
        Numeric = 2
        Symbols = 3
    End Enum


    ''' <summary>
    ''' Created during shared initialization, so the panel exists before the first call to
    ''' InputPanelInstance.
    ''' </summary>
    Private Shared _inputPanelInstance As InputKeyboard = New InputKeyboard()

    Sub New()
        InitializeComponent()

        ' Alpha must load before AlphaShift, because the shift pass rewrites the strings inside
        ' the shared AlphaKeys array.
        LoadLayout(MyBase.KeyboardLayouts(InputModeType.Alpha), AlphaKeys, AlphaKeysBounds, AlphaKeyDescriptors)
        LoadLayout(MyBase.KeyboardLayouts(InputModeType.AlphaShift), AlphaKeys, AlphaKeysBounds, AlphaShiftKeyDescriptors, True)
        LoadLayout(MyBase.KeyboardLayouts(InputModeType.Numeric), NumericKeys, NumericKeysBounds, NumericKeyDescriptors)
        LoadLayout(MyBase.KeyboardLayouts(InputModeType.Symbols), SymbolsKeys, SymbolsKeysBounds, SymbolsKeyDescriptors)

        ' The keyboard starts on the shifted letter layout.
        ActiveLayoutIndex = InputModeType.AlphaShift
        Me.Dock = DockStyle.Bottom
        StretchImage = True
    End Sub

    ''' <summary>
    ''' Filled by LoadLayout through ByRef on first construction; any instance built after that
    ''' reuses these same descriptor objects.
    ''' </summary>
    Private Shared AlphaKeyDescriptors() As KeyDescriptor
    Private Shared AlphaShiftKeyDescriptors() As KeyDescriptor
    Private Shared NumericKeyDescriptors() As KeyDescriptor
    Private Shared SymbolsKeyDescriptors() As KeyDescriptor

    ''' <summary>
    ''' Builds a descriptor for each key from keyValues(i) and bounds(i), or reuses the cached one,
    ''' and appends it to the layout. The shift flag upper-cases text keys and adds the Shift
    ''' modifier to letter key codes.
    ''' </summary>
    Private Sub LoadLayout(ByVal layout As Layout, ByVal keyValues() As Object, ByVal bounds() As Rectangle, ByRef keyDescriptors() As KeyDescriptor, Optional ByVal shift As Boolean = False)
        Dim keysCount As Integer = keyValues.Length

        If keyDescriptors Is Nothing Then
            ' ReDim takes an upper bound, so the array gets keysCount + 1 slots; the last slot
            ' stays Nothing and the loop never reads it.
            ReDim keyDescriptors(keysCount)
        End If

        For i As Integer = 0 To keysCount - 1
            Dim descriptor As KeyDescriptor
            If keyDescriptors(i) Is Nothing Then
                descriptor = New KeyDescriptor

                With descriptor
                    .Bounds = bounds(i)

                    If TypeOf keyValues(i) Is String Then
                        If shift Then
                            ' For example, "ç" becomes "c" and then "C" after UCase, and "ü"
                            ' becomes "U". The rewritten value is stored back into the shared
                            ' keyValues array.
                            keyValues(i) = Replace(keyValues(i), "i", "ı")
                            keyValues(i) = Replace(keyValues(i), "ç", "c")
                            keyValues(i) = Replace(keyValues(i), "ğ", "g")
                            keyValues(i) = Replace(keyValues(i), "ş", "s")
                            keyValues(i) = Replace(keyValues(i), "ü", "u")
                            keyValues(i) = Replace(keyValues(i), "ö", "o")
                            .KeyText = UCase(keyValues(i))
                            .KeyValueSource = KeyDescriptor.KeyDataSource.Text
                        Else
                            .KeyText = keyValues(i)
                            .KeyValueSource = KeyDescriptor.KeyDataSource.Text
                        End If
                    Else
                        ' Only codes from Keys.A to Keys.Z gain the modifier. With shift, Keys.Q
                        ' is sent as Keys.Q Or Keys.Shift, while ShiftKey, Back, Space and the
                        ' other control keys stay plain.
                        Dim shiftPressed As Boolean = shift AndAlso keyValues(i) >= Keys.A AndAlso keyValues(i) <= Keys.Z
                        .Keys = keyValues(i) Or IIf(shiftPressed, Keys.Shift, Keys.None)
                        .KeyValueSource = KeyDescriptor.KeyDataSource.Keys
                    End If
                End With
                keyDescriptors(i) = descriptor
            Else
                descriptor = keyDescriptors(i)
            End If

            ' Runs for both new and cached descriptors, so every layout receives all keysCount
            ' keys in array order.
            layout.KeyDescriptors.Add(descriptor)
        Next
    End Sub

    ''' <summary>
    ''' Calls Remove(0) once for each descriptor counted before the loop, which empties the layout
    ''' from the front.
    ''' </summary>
    Private Sub RemoveKeyDescriptors(ByVal layout As Layout)
        Dim keysCount As Integer = layout.KeyDescriptors.Count

        For i As Integer = 0 To keysCount - 1
            layout.KeyDescriptors.Remove(0)
        Next
    End Sub
    ''' <summary>
    ''' The layout switches on key release. Shift toggles between Alpha and AlphaShift, and from
    ''' Numeric or Symbols it goes to Alpha. NumLock and Alt toggle their own layout against Alpha,
    ''' and from any other layout they jump straight to theirs.
    ''' </summary>
    Private Sub OnKeyboardKeyUp(ByVal sender As Object, ByVal e As KeyPressedEventArgs) Handles MyBase.KeyboardKeyUp
        If (e.Key.Keys = Keys.ShiftKey) Then
            If InputMode = InputModeType.Alpha Then
                InputMode = InputModeType.AlphaShift
            Else
                InputMode = InputModeType.Alpha
            End If
        ElseIf (e.Key.Keys = Keys.NumLock) Then
            If InputMode = InputModeType.Numeric Then
                InputMode = InputModeType.Alpha
            Else
                InputMode = InputModeType.Numeric
            End If
        ElseIf (e.Key.Keys = Keys.Alt) Then
            If InputMode = InputModeType.Symbols Then
                InputMode = InputModeType.Alpha
            Else
                InputMode = InputModeType.Symbols
            End If
        End If
    End Sub


    Private Sub OnKeyboardKeyDown(ByVal sender As Object, ByVal e As KeyPressedEventArgs) Handles MyBase.KeyboardKeyDown
        If e.Key.Keys = Keys.Back Then

        End If

        ' Keys.Return and Keys.Enter have the same value, so the Enter key on every layout closes
        ' the panel.
        If e.Key.Keys = Keys.Return Then
            HideKeyboard()

        End If
    End Sub

    ''' <summary>
    ''' Gives the shared instance. A disposed one, for example one disposed together with a closed
    ''' form, is replaced by a fresh keyboard that reuses the cached descriptors.
    ''' </summary>
    Public Shared ReadOnly Property InputPanelInstance() As InputKeyboard
        Get
            If _inputPanelInstance.IsDisposed Then
                _inputPanelInstance = New InputKeyboard()
            End If
            Return _inputPanelInstance
        End Get
    End Property

    ''' <summary>
    ''' Mirrors the last Show or Hide call. Changing Visible directly does not update it.
    ''' </summary>
    Public Shared bVisible As Boolean = False
    Public Shared Sub ShowKeyboard(ByVal form As Form)
        ' In Windows Forms a control has a single parent, so adding the panel here moves it from
        ' any form it was on before.
        form.Controls.Add(InputPanelInstance)
        InputPanelInstance.Visible = True
        ' Brings the panel above the form's other controls so the docked keyboard is not covered.
        InputPanelInstance.BringToFront()
        bVisible = True
    End Sub



    ''' <summary>
    ''' The panel stays in its form's Controls; only its visibility changes.
    ''' </summary>
    Public Shared Sub HideKeyboard()

        InputPanelInstance.Visible = False
        bVisible = False
    End Sub

    Public Shared Sub ToggleKeyboard(ByVal form As Form)
        ' Hides only when the panel is on this form and showing. If it belongs to another form or
        ' is hidden, it is shown here instead.
        If (form.Controls.Contains(InputPanelInstance)) AndAlso (InputPanelInstance.Visible = True) Then
            HideKeyboard()
        Else
            ShowKeyboard(form)
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes the shared instance's layout index, so the event handlers switch layouts on
    ''' that instance.
    ''' </summary>
    Public Shared Property InputMode() As InputModeType
        Get
            Return CType(InputPanelInstance.ActiveLayoutIndex, InputModeType)
        End Get
        Set(ByVal value As InputModeType)
            InputPanelInstance.ActiveLayoutIndex = CType(value, Integer)
        End Set
    End Property
End Class
