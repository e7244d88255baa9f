''' <summary>
''' Collects up to ten error messages and formats them for display. The array holds eleven slots,
''' but Add only fills the first ten. The eleventh Add sets the count to eleven to mark overflow,
''' and any later call changes nothing. For example, twelve calls leave the count at eleven, so
''' hasOv and Add return True and getText lists ten lines plus a localized limit note. Clear only
''' resets the count. Show opens a message box only when at least one error exists.
''' </summary>
Public Class ListError

#Region " Vars "

  Private Const ERR_CNT_MAX As Integer = 10
  Private errMsg() As String
  Private errCnt As Integer
  Private Shared NL As String = Environment.NewLine()              ' New Line-Character

#End Region

#Region " Inits "
  Public Sub New()
    ReDim errMsg(ERR_CNT_MAX)
    Clear()
  End Sub

#End Region

#Region " Public "
  Public Sub Clear()
    errCnt = 0
  End Sub

  Public Function Add(ByVal Msg As String) As Boolean
    If errCnt < ERR_CNT_MAX Then
      errMsg(errCnt) = Msg
      errCnt += 1
    ElseIf errCnt = ERR_CNT_MAX Then
      errCnt = ERR_CNT_MAX + 1
    End If
    Add = hasOv()
  End Function

  Public Function hasErr() As Boolean
    hasErr = errCnt > 0
  End Function

  Public Function hasOv() As Boolean
    hasOv = errCnt > ERR_CNT_MAX
  End Function

  Public Sub Show(ByVal Msg As String)
    Dim s As String
    If hasErr() Then
      s = getText(Msg)
      MsgBox(LanguageHelper.getStringInCurrentLanguage("List Editor") + " " + s, MsgBoxStyle.Exclamation)
    End If
  End Sub

  Public Function getText(ByVal Msg As String) As String
    Dim s As String = Msg
    Dim i As Integer
    For i = 0 To Math.Min(errCnt - 1, 9)
      s += NL + " - " + errMsg(i)
    Next i
    If hasOv() Then
      s = s + NL + "(" + LanguageHelper.getStringInCurrentLanguage("Max. errors shown") + ": " + APConv.ToStr(ERR_CNT_MAX) + ")"
    End If
    getText = s
  End Function

#End Region


End Class
