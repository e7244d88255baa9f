' apc_base.vb: stand-in for the apcontrol library - the numeric-entry logic shared by
' apc_small, apsmall and apc_freq: a TextBox (and a unit label) that shows a Double and lets
' the user edit it within limits (typing + Enter or leaving the box, Up/Down keys).
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Public Class apc_base
    Inherits UserControl

    ' Single-line box in which Enter and the arrow keys reach KeyDown even when the form has an AcceptButton.
    Private Class EntryBox
        Inherits TextBox
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Up, Keys.Down : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function
    End Class

    Private ReadOnly box As New EntryBox With {.Name = "txtValue", .Dock = DockStyle.Fill, .TextAlign = HorizontalAlignment.Right}
    Private ReadOnly lbl As New Label With {.Name = "lblUnit", .Dock = DockStyle.Right, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
    Private val As Double, shown As String = ""
    Private lo As Double = 0, hi As Double = 100, stp As Double = 0
    Private dInt As Integer = 1, dFrac As Integer = 0
    Private unsent As Integer          ' arrow steps not yet reported while a key is held
    Protected group, sign, overrun, showU As Boolean
    Protected unitText As String
    Protected holdEvery As Integer = 1 ' report every n-th step of a held arrow key (apc_freq.HoldDelay)

    Public Sub New()
        Controls.Add(box)   ' Controls(0): the text the user edits
        Controls.Add(lbl)   ' Controls(1): the unit
        AddHandler box.KeyDown, AddressOf BoxKeyDown
        AddHandler box.KeyUp, AddressOf BoxKeyUp
        AddHandler box.Leave, Sub() Commit()
        ShowValue()
    End Sub

    ''' <summary>Raised by the base class when the user has changed the value.</summary>
    Protected Overridable Sub OnUserChange()
    End Sub

    Public Function GetVal() As Double
        Return val
    End Function

    ''' <summary>Sets the value (kept within the limits). silent = True only updates the display;
    ''' False also raises the change event when the value differs from the one shown before.</summary>
    Public Sub SetVal(value As Double, Optional silent As Boolean = True)
        Dim v = Fit(value), changed = (v <> val)
        val = v
        ShowValue()
        If changed AndAlso Not silent Then OnUserChange()
    End Sub

    Public Property MinStep As Double
        Get
            Return stp
        End Get
        Set(value As Double)
            stp = value
        End Set
    End Property

    Public Property DigitsInt As Integer
        Get
            Return dInt
        End Get
        Set(value As Integer)
            dInt = value : ShowValue()
        End Set
    End Property

    Public Property DigitsFrac As Integer
        Get
            Return dFrac
        End Get
        Set(value As Integer)
            dFrac = Math.Max(0, Math.Min(15, value)) : ShowValue()
        End Set
    End Property

    ' Limits; changing one keeps the current value inside them without raising an event.
    Protected Property Lower As Double
        Get
            Return lo
        End Get
        Set(value As Double)
            lo = value : val = Fit(val) : ShowValue()
        End Set
    End Property

    Protected Property Upper As Double
        Get
            Return hi
        End Get
        Set(value As Double)
            hi = value : val = Fit(val) : ShowValue()
        End Set
    End Property

    ' Wraps (AllowOverrun) or clamps v into lo..hi and rounds it to MinStep and DigitsFrac.
    Private Function Fit(v As Double) As Double
        If Double.IsNaN(v) Then Return val
        If overrun AndAlso hi > lo AndAlso (v < lo OrElse v > hi) Then v = lo + ((v - lo) Mod (hi - lo) + (hi - lo)) Mod (hi - lo)
        If stp > 0 Then v = Math.Round(v / stp) * stp
        v = Math.Round(v, dFrac)
        Return Math.Max(lo, Math.Min(hi, v))
    End Function

    Protected Function Format(v As Double) As String
        Dim s = Math.Abs(v).ToString("F" & dFrac, CultureInfo.InvariantCulture)
        If group Then
            Dim p = s.IndexOf("."c) : If p < 0 Then p = s.Length
            For i = p - 3 To 1 Step -3
                s = s.Insert(i, " ")
            Next
        End If
        If v < 0 Then Return "-" & s
        Return If(sign, "+", "") & s
    End Function

    Protected Sub ShowValue(Optional force As Boolean = False)
        lbl.Text = If(showU, unitText, "")
        ' Text the user is typing is not overwritten by an update from the program.
        If Not force AndAlso box.Focused AndAlso box.Text <> shown Then Return
        shown = Format(val)
        box.Text = shown
    End Sub

    ' Takes the text the user typed, if it was edited: "1 234.5", "+3", "-7,25" (unit text is ignored).
    Private Sub Commit()
        If box.Text = shown Then Return
        Dim t = box.Text.Replace(" ", "").Replace(","c, "."c)
        If Not String.IsNullOrEmpty(unitText) Then t = t.Replace(unitText.Replace(" ", ""), "")
        Dim v As Double, ok = Double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, v)
        If ok Then val = Fit(v)
        ShowValue(True)           ' unreadable text just gets the old value back
        If ok Then OnUserChange()
    End Sub

    Private Sub BoxKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                Commit()
            Case Keys.Up, Keys.Down
                Commit()
                Dim d = If(stp > 0, stp, Math.Pow(10, -dFrac))
                val = Fit(val + If(e.KeyCode = Keys.Up, d, -d))
                ShowValue(True)
                unsent += 1
                If unsent >= holdEvery Then unsent = 0 : OnUserChange()
            Case Else
                Return
        End Select
        e.Handled = True : e.SuppressKeyPress = True
    End Sub

    Private Sub BoxKeyUp(sender As Object, e As KeyEventArgs)
        If (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) AndAlso unsent > 0 Then unsent = 0 : OnUserChange()
    End Sub

    ''' <summary>Lays the text and unit out again for the current font, digits and unit.</summary>
    Public Sub Reshape()
        ShowValue()
        PerformLayout()
    End Sub

    ' Wide enough for DigitsInt.DigitsFrac digits (with sign and grouping) plus the unit.
    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Dim sample = Format(-(Math.Pow(10, Math.Max(1, dInt)) - 1) - If(dFrac > 0, 0.1, 0))
        Dim w = TextRenderer.MeasureText(sample, Font).Width + 8 + If(lbl.Text = "", 0, TextRenderer.MeasureText(lbl.Text, Font).Width + 4)
        Return New Size(w, box.PreferredHeight)
    End Function
End Class
