Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs each test on a fresh UI thread, so the default forms are its own, in its own Data folder.</summary>
Module UI

    ''' <summary>
    ''' Sets up a unique temporary folder with a Data subfolder, runs body there on its own thread,
    ''' then removes the folder and rethrows any failure; sheets must come as title and content
    ''' pairs, or sheets(i + 1) runs past the end.
    ''' </summary>
    Sub RunInData(body As Action, ParamArray sheets As String())
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dir, "Data"))
        For i = 0 To sheets.Length - 1 Step 2
            ' The trailing line break is stripped again by ReadSheet.
            File.WriteAllText(Path.Combine(dir, "Data", sheets(i)), sheets(i + 1) & vbCrLf)
        Next
        ' Relative "Data" paths, including those in ReadSheet, now resolve inside the temporary
        ' folder.
        Directory.SetCurrentDirectory(dir)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    ' The exception is kept and rethrown on the calling thread so
                                    ' the test fails normally instead of the exception escaping
                                    ' the worker thread.
                                    failure = ex
                                Finally
                                    ' The open forms are copied to a list first because disposing
                                    ' a form changes Application.OpenForms during the loop.
                                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        ' Windows Forms controls need a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' Join waits until body and the disposal of the forms have finished before the folder is
        ' deleted.
        t.Join()
        ' Leaves the temporary folder first so it is not the current directory when it is deleted.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(dir, True)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Runs act, closing each message box it shows; returns the text of the last one.</summary>
    Function CloseMsgBoxes(act As Action) As String
        Dim text As String = Nothing
        ' This timer ticks through the UI thread's message loop, which keeps running while a modal
        ' message box is open, so a box can be closed from inside act.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                           f.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            act()
        Finally
            ' The timer is disposed even if act throws, so it cannot tick after the call; text
            ' stays Nothing if no box appeared.
            timer.Dispose()
        End Try
        Return text
    End Function

    ''' <summary>Fills MDIParent2 as opened from Form1, leaves the choices, then presses Add unless that was refused; returns the refusal, if any.</summary>
    Function Create(title As String, choices As String, answers As String) As String
        Dim refusal As String = Nothing
        Form1.Show()
        AddHandler MDIParent2.Shown, Sub()
                                         MDIParent2.TitleBox.Text = title
                                         MDIParent2.AnsBox.Text = answers
                                         MDIParent2.MaskedTextBox1.Text = choices
                                         ' Calling OnLostFocus directly runs the choices box's
                                         ' lost-focus checks without moving focus; the Add button
                                         ' is pressed only if they raised no box.
                                         refusal = CloseMsgBoxes(Sub() GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MDIParent2.MaskedTextBox1, {EventArgs.Empty}))
                                         If refusal Is Nothing Then refusal = CloseMsgBoxes(Sub() MDIParent2.Button1.PerformClick())
                                         If MDIParent2.Visible Then
                                             MDIParent2.MaskedTextBox1.Text = "abcd"
                                             MDIParent2.Close()
                                         End If
                                     End Sub
        ' Clicking Add on Form1 shows MDIParent2, whose Shown handler above fills it and records
        ' any refusal.
        Form1.Button1.PerformClick()
        Return refusal
    End Function

    Sub DoubleClickRow(row As Integer)
        ' Invoking the protected OnCellDoubleClick raises CellDoubleClick for column 0 of the
        ' given row, as a user double-click would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(Form1.DataGridView1, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>Option button o of question q (both from 0) in the open answer sheet.</summary>
    Function Radio(q As Integer, o As Integer) As RadioButton
        ' Panels are ordered by Top and buttons by Left so the indexes follow screen position
        ' rather than the order of the Controls collection.
        Dim rows = MDIParent1.Panel1.Controls.OfType(Of Panel)().OrderBy(Function(p) p.Top).ToList()
        Return rows(q).Controls.OfType(Of RadioButton)().OrderBy(Function(r) r.Left).ElementAt(o)
    End Function

    Function ReadSheet(title As String) As String
        ' TrimEnd drops the line break written by RunInData, while spaces inside the text are
        ' kept.
        Return File.ReadAllText(Path.Combine("Data", title)).TrimEnd()
    End Function

End Module
