''' <summary>
''' Represents an answer sheet stored as a single text line under the Data folder. The line holds a
''' status character ("F" or "C"), four option characters, then the answer data. The first
''' constructor builds a new sheet and writes it; the second reads one back from the file. Before
''' correction the data holds one correct answer per question. Correct interleaves each correct
''' answer with the user's answer and ResetSheet strips them apart again, and both rewrite the file.
''' SepCorUsr splits the interleaved data into separate correct and user strings, while GetResult
''' and NumOfQues read the data according to Corrected.
''' </summary>
Public Class Sheet

    'Properties
    Private FPath As String
    Private CorAns As String = String.Empty
    Private UsrAns As String = String.Empty
    Private SheetTitle As String
    Private PosOption1 As Char
    Private PosOption2 As Char
    Private posOption3 As Char
    Private PosOption4 As Char
    Private SheetData As String
    Public NumOptions As Integer
    Public Corrected As Boolean
    Public Saved As Boolean


    'Constructer
    Public Sub New(ByVal name As String, ByVal ShData As String, ByVal op1 As String, ByVal op2 As String, ByVal op3 As String, ByVal op4 As String)
        FPath = "Data\" + name
        SheetTitle = name
        ' Nothing assigned to a Boolean gives False, so a new sheet starts uncorrected.
        Corrected = Nothing
        PosOption1 = op1
        PosOption2 = op2
        posOption3 = op3
        PosOption4 = op4
        SheetData = ShData
        CorAns = SheetData
        EvalNumOptions()

        WriteSheet()


    End Sub

    'Constructor:

    Public Sub New(ByVal name As String)
        FPath = "Data\" + name
        SheetTitle = name
        Dim s As New IO.StreamReader(FPath)
        Dim str As String
        str = s.ReadLine
        s.Close()
        ' Any first character other than "F" marks the sheet as corrected, which means the data is
        ' interleaved.
        If str(0) = "F" Then
            Corrected = Nothing
        Else
            Corrected = True
        End If
        PosOption1 = str(1)
        PosOption2 = str(2)
        posOption3 = str(3)
        PosOption4 = str(4)
        SheetData = str.Substring(5)
        CorAns = SheetData
        EvalNumOptions()
        If Corrected Then
            SepCorUsr()
        End If

    End Sub


    'PrivateProcedures
    Private Sub SepCorUsr()
        CorAns = String.Empty
        UsrAns = String.Empty
        ' Takes the data in pairs: "ABBB" gives CorAns "AB" and UsrAns "BB". An odd trailing
        ' character is dropped.
        For i = 1 To SheetData.Length - 1 Step 2
            CorAns = CorAns + SheetData(i - 1)
            UsrAns = UsrAns + SheetData(i)
        Next
    End Sub
    Private Sub EvalNumOptions()
        NumOptions = 4
        ' Blanks are counted only from option 4 backwards, so a blank option 3 beside a filled
        ' option 4 still yields 4. Option 1 always counts, so the minimum is 1.
        If PosOption4 = " " Then
            NumOptions -= 1
            If posOption3 = " " Then
                NumOptions -= 1
                If PosOption2 = " " Then
                    NumOptions -= 1
                End If
            End If
        End If
    End Sub


    'Exposed Properties and procedures
    Public ReadOnly Property UserAns() As String
        Get
            If Corrected Then
                Return UsrAns
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property CorrectAns() As String
        Get
            Return CorAns
        End Get
    End Property

    Public ReadOnly Property Options() As String
        Get
            Return PosOption1 + PosOption2 + posOption3 + PosOption4
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return SheetTitle
        End Get
    End Property

    Public ReadOnly Property CorrectionComplete() As Boolean
        Get
            Return Corrected
        End Get
    End Property

    Public Sub ResetSheet()
        Dim tmp As String = String.Empty
        If Corrected = True Then
            ' Keeps the even-index characters, which are the correct answers, so "ABBB" becomes
            ' "AB".
            For i = 0 To SheetData.Length - 1 Step 2
                tmp += SheetData(i)
            Next
            SheetData = tmp
            Corrected = False
            WriteSheet()
        End If
    End Sub
    Public Sub Correct(ByVal UserAns As String)
        Dim tmp As String = String.Empty
        If Not Corrected = True Then
            ' UserAns needs at least as many characters as SheetData. Each user character follows
            ' its correct one, so "AB" with "BB" gives "ABBB".
            For i = 0 To SheetData.Length - 1
                tmp = tmp + SheetData(i)
                tmp = tmp + UserAns(i)
            Next
            SheetData = tmp
            Corrected = True
            SepCorUsr()
            WriteSheet()
        End If
    End Sub

    Private Sub WriteSheet()
        Try
            ' False overwrites any existing file. If the write fails, Saved becomes False and the
            ' user is shown a message instead of an exception.
            Dim s As New IO.StreamWriter(FPath, False)
            If Corrected Then
                s.Write("C")
            Else
                s.Write("F")
            End If
            s.Write(PosOption1)
            s.Write(PosOption2)
            s.Write(posOption3)
            s.Write(PosOption4)
            s.WriteLine(SheetData)
            s.Close()
            Saved = True
        Catch ex As Exception
            Saved = False
            MsgBox("Error creating entry... Better check the title once..." + vbCrLf + "It must not contain characters that are illegal for a filename")
        End Try
    End Sub

    Public Function GetResult() As String
        Dim tmp As String = String.Empty
        If Corrected Then
            For i = 0 To SheetData.Length - 1 Step 2
                ' At each even index this compares the correct character with the user character
                ' that follows it. For "ABBB" the result is "WC".
                If SheetData(i) = SheetData(i + 1) Then
                    tmp += "C"
                Else
                    tmp += "W"
                End If
            Next
        End If
        Return tmp
    End Function

    Public ReadOnly Property NumOfQues() As Integer
        Get
            If Corrected Then
                ' Interleaved data holds two characters per question, so "ABBB" counts as 2
                ' questions.
                Return SheetData.Length / 2
            Else
                Return SheetData.Length
            End If
        End Get
    End Property

End Class
