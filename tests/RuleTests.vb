''' <summary>
''' Checks how Sheet reads sheet files back and which refusal Create reports for each kind of bad
''' input. The seeded files show the choice slots padded with spaces to four, so NumOptions counts
''' only the letters. A graded file pairs each correct answer with the given one. A refused sheet
''' must leave both the Data folder and the list empty.
''' </summary>
Public Class RuleTests

    <Fact>
    Sub SheetFilesReadBack()
        RunInData(Sub()
                      Assert.Equal(2, New Sheet("Two").NumOptions)
                      Assert.Equal("ab", New Sheet("Two").CorrectAns)
                      Assert.Equal(3, New Sheet("Three").NumOptions)
                      Dim graded As New Sheet("Graded")
                      Assert.Equal("abc", graded.CorrectAns)
                      Assert.Equal("aEc", graded.UserAns)
                      Assert.Equal(3, graded.NumOfQues)
                      ' GetResult gives C for a matching pair and W otherwise, which here includes
                      ' the unanswered E.
                      Assert.Equal("CWC", graded.GetResult())
                  End Sub, "Two", "Fab  ab", "Three", "Fabc abc", "Graded", "CabcdaabEcc")
    End Sub

    <Theory>
    <InlineData("", "abcd", "ab", "Kindly enter a title for the sheet...")>
    <InlineData("Quiz1", "abcd", "", "Enter atleast answer for one question...")>
    <InlineData("Quiz1", " a c", "ab", "Invalid answer entered... Please check once again...")>
    <InlineData("Quiz1", "abca", "ab", "Duplicate values detected")>
    <InlineData(".", "abcd", "ab", "Error creating entry... Better check the title once..." & vbCrLf & "It must not contain characters that are illegal for a filename")>
    Sub CreateRefusesABadSheet(title As String, choices As String, answers As String, refusal As String)
        RunInData(Sub()
                      ' The refusal is the text of the message box that Create closed.
                      Assert.Equal(refusal, Create(title, choices, answers))
                      Assert.Empty(Directory.GetFiles("Data"))
                      Assert.Equal(0, Form1.DataGridView1.Rows.Count)
                  End Sub)
    End Sub

    <Fact>
    Sub CreateSqueezesTheChoices()
        RunInData(Sub()
                      ' The blanks in " a c" are dropped and the letters packed left as "ac", then
                      ' padded back to four slots with spaces.
                      Assert.Null(Create("Quiz1", " a c", "caa"))
                      Assert.Equal("Fac  caa", ReadSheet("Quiz1"))
                  End Sub)
    End Sub

End Class
