''' <summary>
''' Input dialog set up with a title, a prompt, a starting value and a 30-character limit. In
''' password mode the text is masked. Pressing Enter or Button1 stores the Base64 SHA-256 digest of
''' the UTF-8 text plus a fixed salt in returnString. Otherwise Enter or Button1 stores the text as
''' typed, and every edit strips characters other than ASCII letters and digits while keeping the
''' caret position (for example, "ab-1" becomes "ab1"). cancel starts True and only this confirm
''' path clears it. Button2 closes the dialog with cancel still True and returnString unchanged, so
''' callers read both fields after it closes.
''' </summary>
Public Class passwordBox
  Public returnString As String = ""
  Private passwd As Boolean
  Public cancel As Boolean = True

  Public Sub New(ByVal title As String, ByVal prompt As String, ByVal value As String, ByVal passwd As Boolean)
    ' Der Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    Me.Text = title
    Me.passwd = passwd
    Me.TextBox1.Text = value
    Me.Label1.Text = prompt
    If passwd Then Me.TextBox1.PasswordChar = "*"c
    Me.TextBox1.MaxLength = 30
    Me.StartPosition = FormStartPosition.CenterParent
    Application.DoEvents()
    Me.TextBox1.Focus()
    Me.TextBox1.Select()
  End Sub

  Private Sub other_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
    If e.KeyCode = 13 Then
      Button1_Click(Nothing, Nothing)
    End If
  End Sub


  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
    If Me.passwd Then
      Me.returnString = salten(Me.TextBox1.Text, "debussy")
    Else
      Me.returnString = Me.TextBox1.Text
    End If
    Me.cancel = False
    Me.Close()
  End Sub

  Private Sub textbox1_textChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    If Me.passwd Then

    Else
      Dim objAlphaPattern As New System.Text.RegularExpressions.Regex("[^A-Za-z0-9]")
      Dim position As Integer

      If objAlphaPattern.IsMatch(Me.TextBox1.Text) Then
        position = Me.TextBox1.SelectionStart
        Me.TextBox1.Text = objAlphaPattern.Replace(Me.TextBox1.Text, "")
        Me.TextBox1.SelectionStart = position
      End If
      Me.TextBox1.Text = System.Text.RegularExpressions.Regex.Replace(Me.TextBox1.Text, "[^A-Za-z0-9]", "")
    End If
  End Sub

  Private Function salten(ByVal password As String, ByVal salt As String) As String
    Dim salted As String = password + salt
    Dim pwd As Byte() = System.Text.Encoding.UTF8.GetBytes(salted)
    Dim sha As New System.Security.Cryptography.SHA256Managed()
    Dim digest As Byte() = sha.ComputeHash(pwd)

    Return Convert.ToBase64String(digest)

  End Function

  Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
    Me.Close()
  End Sub
End Class
