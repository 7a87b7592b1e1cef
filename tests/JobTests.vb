''' <summary>
''' Drives the sheet list form and the answer sheet form through clicks and reflection helpers, then
''' checks both the controls and the sheet files left in the Data folder. Each test seeds its own
''' sheet files through RunInData. Form1 lists the sheets and offers buttons to create, delete,
''' reset and show the about message. Double-clicking a row opens MDIParent1, where one sheet is
''' answered and graded while Form1 stays locked.
''' </summary>
Public Class JobTests

    <Fact>
    Sub StartListsSheetsAndMakesData()
        RunInData(Sub()
                      Form1.Show()
                      ' Rows are sorted by title so the test does not depend on the order in which
                      ' the list is filled from the folder.
                      Dim rows = Form1.DataGridView1.Rows.Cast(Of DataGridViewRow)().OrderBy(Function(r) r.Cells(0).Value).ToList()
                      Assert.Equal({"Quiz1", "Quiz2"}, rows.Select(Function(r) r.Cells(0).Value))
                      ' The check column follows the first letter of the file: Quiz1 starts with F
                      ' and is unchecked, and Quiz2 starts with C and is checked.
                      Assert.Equal({False, True}, rows.Select(Function(r) r.Cells(1).Value))

                      ' Disposing the default instance makes the next Form1 reference build a
                      ' fresh form, so Show reloads from a folder that has just been deleted; the
                      ' form is expected to recreate it and list nothing.
                      Form1.Dispose()
                      Directory.Delete("Data", True)
                      Form1.Show()
                      Assert.True(Directory.Exists("Data"))
                      Assert.Equal(0, Form1.DataGridView1.Rows.Count)
                  End Sub, "Quiz1", "Fabcdabcda", "Quiz2", "Cabcdaabb")
    End Sub

    <Fact>
    Sub CreateWritesTheKeyAndListsIt()
        RunInData(Sub()
                      ' Nothing means no refusal, and the file holds F, then the choices abcd,
                      ' then the answers abca.
                      Assert.Null(Create("Quiz1", "abcd", "abca"))
                      Assert.Equal("Fabcdabca", ReadSheet("Quiz1"))
                      Assert.Equal("Quiz1", Form1.DataGridView1.Rows(0).Cells(0).Value)
                  End Sub)
    End Sub

    <Fact>
    Sub OpenShowsOneRowAQuestionBesideTheLockedList()
        RunInData(Sub()
                      Form1.Show()
                      Dim place = Form1.Location
                      ' The seeded sheet holds three answers (abc), so three question panels are
                      ' expected, each offering the four choices a to d.
                      DoubleClickRow(0)
                      Assert.True(MDIParent1.Visible)
                      Assert.Equal("Answer Sheet: Quiz1", MDIParent1.Text)
                      ' The answer sheet opens flush against Form1's right edge at the same top.
                      Assert.Equal(New Point(place.X + Form1.Width, place.Y), MDIParent1.Location)
                      Assert.Equal(3, MDIParent1.Panel1.Controls.OfType(Of Panel)().Count())
                      Assert.Equal("abcd", String.Concat(Enumerable.Range(0, 4).Select(Function(o) Radio(2, o).Text)))
                      Assert.False(Form1.Button1.Enabled Or Form1.Button2.Enabled Or Form1.Button3.Enabled Or Form1.DataGridView1.Enabled)

                      ' Closing the answer sheet restores Form1's position and re-enables the list
                      ' and every button.
                      MDIParent1.Close()
                      Assert.Equal(place, Form1.Location)
                      Assert.True(Form1.Button1.Enabled And Form1.Button2.Enabled And Form1.Button3.Enabled And Form1.DataGridView1.Enabled)
                  End Sub, "Quiz1", "Fabcdabc")
    End Sub

    <Fact>
    Sub EvaluateGradesStoresAndColours()
        RunInData(Sub()
                      Form1.Show()
                      DoubleClickRow(0)
                      ' The correct answers are a, b, c, a and the picks are a, c, none, a, so
                      ' questions 0 and 3 are right, question 1 is wrong and question 2 is
                      ' unanswered, giving 2 of 4.
                      Radio(0, 0).Checked = True
                      Radio(1, 2).Checked = True
                      Radio(3, 0).Checked = True
                      Dim message = CloseMsgBoxes(Sub() MDIParent1.Button1.PerformClick())

                      Assert.Equal("You have answered 2 questions correctly out of 4 questions", message)
                      ' The graded file is C, the choices, then a correct/given pair per question,
                      ' with E for no answer: aa, bc, cE, aa.
                      Assert.Equal("CabcdaabccEaa", ReadSheet("Quiz1"))
                      ' A right question's panel turns green and a wrong one red; inside a missed
                      ' question the correct option turns yellow and a wrong pick red.
                      Assert.Equal(Color.LawnGreen, Radio(0, 0).Parent.BackColor)
                      Assert.Equal(Color.Red, Radio(1, 0).Parent.BackColor)
                      Assert.Equal(Color.Yellow, Radio(1, 1).BackColor)
                      Assert.Equal(Color.Red, Radio(1, 2).BackColor)
                      Assert.Equal(Color.Yellow, Radio(2, 2).BackColor)
                      Assert.Equal(Color.LawnGreen, Radio(3, 0).Parent.BackColor)
                      Assert.Equal(True, Form1.DataGridView1.Rows(0).Cells(1).Value)
                  End Sub, "Quiz1", "Fabcdabca")
    End Sub

    <Fact>
    Sub ResetDropsTheStoredAnswers()
        RunInData(Sub()
                      Form1.Show()
                      Form1.DataGridView1.Rows(0).Selected = True
                      ' Reset turns the graded file back to F, the choices and the first letter of
                      ' each pair (abca).
                      Form1.Button3.PerformClick()
                      Assert.Equal("Fabcdabca", ReadSheet("Quiz1"))
                      Assert.Equal(False, Form1.DataGridView1.Rows(0).Cells(1).Value)
                  End Sub, "Quiz1", "CabcdaabccEaa")
    End Sub

    <Fact>
    Sub DeleteRemovesTheRowAndItsFile()
        RunInData(Sub()
                      Form1.Show()
                      Form1.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value = "Quiz2").Selected = True
                      Form1.Button2.PerformClick()
                      ' Only the selected sheet's file and row go; the other sheet is left in
                      ' place.
                      Assert.Equal({"Quiz1"}, Directory.GetFiles("Data").Select(Function(f) Path.GetFileName(f)))
                      Assert.Equal({"Quiz1"}, Form1.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
                  End Sub, "Quiz1", "Fabcdabc", "Quiz2", "Fabcdabc")
    End Sub

    <Fact>
    Sub AboutNamesTheDeveloper()
        RunInData(Sub()
                      Form1.Show()
                      ' Only the about message box text is checked; CloseMsgBoxes closes the box
                      ' so the click returns.
                      Assert.Contains("Jane Developer", CloseMsgBoxes(Sub() Form1.Button4.PerformClick()))
                  End Sub)
    End Sub

End Class
