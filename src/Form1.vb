Imports System.IO

Public Class Form1

    Public Sheets As New List(Of Sheet)
    Dim SelectedSheet As Sheet
    Dim SelectIndex As Integer = -1
    'SelectIndex is -1 while no row is selected in the grid.
    ' The above two variables track the item that is selected by the user in the displayed Grid-View.

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        MDIParent2.ShowDialog()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The relative path resolves against the current working directory, which need not be the
        ' program's folder.
        If Not Directory.Exists("Data") Then
            Directory.CreateDirectory("Data")

        Else
            'Each file in the [Data] directory is one answer sheet; its file name
            'is passed to the Sheet constructor and the sheet is added to the grid.
            Dim MyDir() As String = Directory.GetFiles("Data")
            If MyDir.Length > 0 Then
                ' Only top-level files are read, in whatever order GetFiles returns them.
                For Each Item In MyDir
                    SheetBindingSource.Add(New Sheet(Path.GetFileName(Item)))
                Next
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' Row index -1 is the column header, so double-clicking it opens nothing.
        If e.RowIndex = -1 Then

        Else

            ' Only one sheet is open at a time; double-clicks are ignored while MDIParent1 is
            ' shown.
            If MDIParent1.Visible = False Then

                'e.RowIndex ,Gives the Row-Index.
                MDIParent1.MySheet = SheetBindingSource.List(e.RowIndex)

                'Disabling the controls on Form1.
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                DataGridView1.Enabled = False

                MDIParent1.Show()

            End If


        End If


    End Sub

    Private Sub Form1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

        'Keeps MDIParent1 docked to the right of Form1 when Form1 moves.
        If MDIParent1.Visible = True Then

            ' Size.Width is the outer width, so with X = 100 and width 750, MDIParent1 goes to X =
            ' 850 at the same Y.
            MDIParent1.Location = New Point(Me.Location.X + Me.Size.Width, Me.Location.Y)

        End If
    End Sub


    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        If SelectIndex < 0 Then
        Else
            ' Only column 1, Correction Complete, of the selected row is redrawn.
            SelectedSheet.ResetSheet() : UpdateView()

        End If

    End Sub

    Sub UpdateView()
        If SelectIndex <> -1 Then

            'UpdateCellValue(column index,row index)
            DataGridView1.UpdateCellValue(CorrectionComplete.Index, SelectIndex)
        End If
    End Sub

    'Tracks the row selected in DataGridView1.
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        If DataGridView1.SelectedRows.Count > 0 Then

            SelectIndex = DataGridView1.SelectedRows(0).Index
            'Selection Mode is full row selection, so only one row is selected at once.
            SelectedSheet = SheetBindingSource.List(SelectIndex)

        Else

            ' SelectedSheet keeps its old value here, so callers must check SelectIndex before
            ' using it.
            SelectIndex = -1

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SelectIndex < 0 Then

        Else

            'File Deletion on Disk.
            File.Delete(Path.Combine("Data", SelectedSheet.Title))
            ' The file path is built from Title, so Title must equal the file name the sheet was
            ' created from.
            SheetBindingSource.Remove(SelectedSheet)

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click

        MsgBox("Developed by:" & vbTab & "Jane Developer" & vbCrLf & vbCrLf & "Website:" & vbTab & vbTab & "http://sites.example/site/developer" & vbCrLf & vbCrLf & "Email:" & vbTab & vbTab & "developer@mail.example", _
               MsgBoxStyle.Information, "About Developer")

    End Sub

End Class
