''' <summary>
''' Dialog that builds a new answer key from a title, up to four choice letters and one answer
''' letter per question.
''' </summary>
Public Class MDIParent2

    Private m_ChildFormNumber As Integer = 0
    Dim masktext As String

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Create a new instance of the form and make it the 
        ' MDI child of this form.
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me

        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub AnsBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnsBox.TextChanged
        ' Each character is one question's answer, so the length is the question count.
        Label3.Text = AnsBox.Text.Length        'Update number of questions entered
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AnsBox.Clear()                          'Clear all entered answers...
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TitleBox.Text.Trim.Equals(String.Empty) Then
            MsgBox("Kindly enter a title for the sheet...")
            Return
        ElseIf AnsBox.Text.Equals(String.Empty) Then
            MsgBox("Enter atleast answer for one question...")
            Return
        End If


        'Check for correct entry of answers
        Dim A As Char = masktext.Chars(0)
        ' masktext always has at least four characters, and unused choice slots are spaces.
        Dim B As Char = masktext.Chars(1)
        Dim C As Char = masktext.Chars(2)
        Dim D As Char = masktext.Chars(3)


        ' AnsBox lowercases input, and masktext is stored lowercase, so the letters compare
        ' directly.
        For Each ch In AnsBox.Text
            If ch <> A And ch <> B And ch <> C And ch <> D Then
                MsgBox("Invalid answer entered... Please check once again...")
                Return
            End If
        Next


        'Add answer to data
        Dim NewSheet As New Sheet(TitleBox.Text, AnsBox.Text, A, B, C, D)
        If Not NewSheet.Saved Then Return
        Form1.SheetBindingSource.Add(NewSheet)
        Me.Close()
    End Sub

    Private Sub MaskedTextBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.LostFocus
        Dim actLen As Integer = MaskedTextBox1.Text.Length 'Get actual length of string in textbox, disregarding whitespace

        Dim choices As String = String.Empty        'Create new temporary string 
        If actLen = 0 Then                          'If no answer choices are entered then reset them...
            MaskedTextBox1.Text = masktext
        Else                                        'Else clear whitespace
            ' Spaces are dropped so the choices move to the front, for example " a c" becomes
            ' "ac".
            For i = 0 To actLen - 1
                If Not MaskedTextBox1.Text.Chars(i) = " " Then
                    choices += MaskedTextBox1.Text.Chars(i)
                End If
            Next

            actLen = choices.Length
            For i = 0 To actLen - 1                 'And then check for duplicate answer choices 
                ' A duplicate leaves masktext unchanged and keeps focus here until it is fixed.
                If choices.IndexOf(choices.Chars(i)) <> choices.LastIndexOf(choices.Chars(i)) Then
                    MsgBox("Duplicate values detected")         'Show message if duplicate values detected
                    MaskedTextBox1.Focus()                      'and regain focus
                    Return
                End If
            Next
            ' Padding lets Button1_Click read Chars(0) to Chars(3) however few choices remain.
            For i = actLen - 1 To 3                 'Else if unique values then add whitespace for empty options and set new masktext
                choices += " "
            Next

            MaskedTextBox1.Text = choices.ToLower  'Update textbox
            masktext = choices.ToLower             'Update mask
        End If
    End Sub

    Private Sub MDIParent2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' masktext takes the designer default so Add works even if the choice box never loses
        ' focus.
        masktext = MaskedTextBox1.Text      'Ensure masktext is updated with correct value
    End Sub
End Class
