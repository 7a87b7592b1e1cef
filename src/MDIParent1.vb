''' <summary>
''' Window that shows one answer sheet as rows of option buttons and grades it. MySheet must be set
''' before the form loads, because Load reads its title, question count and options.
''' </summary>
Public Class MDIParent1

    Private m_ChildFormNumber As Integer = 0
    Public MySheet As Sheet
    Public NumOfQues As Integer
    Private Radios As List(Of RadioButton)
    Private UsrAns As String

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Create a new instance of the form and make it the 
        ' MDI child of this form.
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me

        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub MDIParent1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Closing this window gives the user back the Form1 buttons and grid.
        Form1.Button1.Enabled = True        'Enable Form1 interface
        Form1.Button2.Enabled = True
        Form1.Button3.Enabled = True
        Form1.DataGridView1.Enabled = True
    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(Form1.Location.X + Form1.Size.Width, Form1.Location.Y)  'Repostion new MDIParent1 adjacent to Form1
        Me.Text = "Answer Sheet: " & MySheet.Title

        NumOfQues = MySheet.NumOfQues       'Number of Questions
        Dim Labels As New List(Of Label)           'List of Question Number
        Radios = New List(Of RadioButton)         'List of RadioButtons

        'Start Loop for each Question
        Dim YPos As Integer = 0
        ' Radios is filled question by question, NumOptions buttons per question. Question q,
        ' option o sits at index (q-1)*NumOptions + (o-1); with 4 options, question 3 option 2 is
        ' index 9.
        For i = 1 To NumOfQues

            Dim qlabel As New Label
            qlabel.Text = i & "."
            qlabel.Parent = Panel1                  'Add Question Label to Panel1
            qlabel.Location = New Point(0, YPos + 5)
            qlabel.BringToFront()
            Labels.Add(qlabel)                      'Add to Labels' list
            ' Each question gets its own panel so its option buttons form a separate group, and
            ' checking one clears only the others in that question.
            Dim RPanel As New Panel                 'Create new panel for radiobuttons
            RPanel.Parent = Panel1                  'and so as to resize properly when necessary
            RPanel.Location = New Point(30, YPos)
            RPanel.BringToFront()
            RPanel.Height = 25

            'Start Loop for number of radiobuttons with each question
            Dim XPos As Integer = 0
            For j = 1 To MySheet.NumOptions
                Dim Radio As New RadioButton            'Add new radiobutton with text
                Radio.Text = MySheet.Options(j - 1)
                Radio.Parent = RPanel
                Radio.Location = New Point(XPos, 0)
                Radio.BringToFront()
                Radios.Add(Radio)
                XPos += 50
            Next
            'Loop over for all radiobuttons for a particular question
            YPos += 25
        Next
        'Loop over for all questions
        EvalSheet()         'Evaluate the sheet
    End Sub

    Private Sub MDIParent1_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Form1 follows this window while it is visible, so the two stay side by side.
        If Me.Visible Then Form1.Location = New Point(Me.Location.X - Form1.Size.Width, Me.Location.Y) 'Ensure Form1 & MDIParent1 are always adjacent
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Count As Integer = 0
        ' A graded sheet is not read again; the click only shows the stored result.
        If Not MySheet.Corrected Then
            Dim FinAns As String = String.Empty         'FinAns holds the complete string of user's answers, Count is the counter for number of questions processed currently, Qcounter
            Dim Qcounter As Integer = 0                   'holds the number of questions processed

            'Start loop for (number of questions * number of options) number of RadioButtons
            For i = 0 To (NumOfQues * MySheet.NumOptions) - 1
                ' At most one button per question is checked, so FinAns grows by at most one
                ' letter per question.
                If Radios(i).Checked Then FinAns += Radios(i).Text             'If RadioButton i is selected then add the choice text to the FinAns string
                Count += 1                                                 'Increment the question counter
                If Count = MySheet.NumOptions Then                  'If counter is equal to the number of options then one question has been processed...
                    Qcounter += 1
                    ' This keeps one letter per question. With 4 options and answers a, none, c,
                    ' FinAns becomes "aEc".
                    If FinAns.Length < Qcounter Then FinAns += "E"         'If FinAns does not have enough letters (FinAns.Length<Qcounter) then that question has not been answered and "E" is appended to FinAns
                    Count = 0                                          'Reset the counter
                End If
            Next
        
            MySheet.Correct(FinAns)    'Insert the answers into the sheet for verification
            Form1.UpdateView()           'Update the view
        End If
        EvalSheet()                  'Evaluate the sheet
    End Sub

    ''' <summary>
    ''' GetResult gives one letter per question, and "C" means correct. RadioCount moves NumOptions
    ''' buttons per question, so it always points at that question's first button.
    ''' </summary>
    Private Sub EvalSheet()
        Dim CorrCount As Integer = 0                'To hold the number of correct answers

        If MySheet.Corrected Then           'Only if the answer sheet is corrected, can it be evaluated
            Dim CorrAns As String
            Dim Result As String
            UsrAns = MySheet.UserAns        'Get the users' answers
            Result = MySheet.GetResult()    'Get the result of the sheet corrected

            CorrAns = MySheet.CorrectAns
            Dim RadioCount As Integer = 0

            For j = 0 To Result.Length - 1                      'For each character of the correction result do...
                If Result(j) = "C" Then '(Count a question as)
                    CorrCount += 1                                              '        correct if the letter is 'C'
                    ' Colouring the parent panel colours the whole row.
                    Radios(RadioCount).Parent.BackColor = Color.LawnGreen      'Show in green
                Else                                                            '    or as
                    Radios(RadioCount).Parent.BackColor = Color.Red            '        wrong if the letter is not 'C'
                End If

                'Highlight the correct answer within the wrong questions
                For k = RadioCount To (RadioCount + MySheet.NumOptions) - 1
                    ' A button with no colour of its own reports its parent's colour, so Red here
                    ' means the row was marked wrong. Setting Yellow on the button overrides the
                    ' row colour for the correct choice only.
                    If Radios(k).BackColor = Color.Red And Radios(k).Text.Equals(CorrAns(j)) Then Radios(k).BackColor = Color.Yellow

                    ' The buttons are set from the stored answers, so the checks match what was
                    ' graded.
                    If Radios(k).Text.Equals(UsrAns(j)) Then
                        Radios(k).Checked = True
                    Else
                        Radios(k).Checked = False
                    End If
                Next

                RadioCount += MySheet.NumOptions
            Next

            MsgBox("You have answered " & CorrCount & " questions correctly out of " & MySheet.NumOfQues & " questions")      'Show the result
        End If
    End Sub

    
End Class
