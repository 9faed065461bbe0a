' Keeps an editable table of entries, each an ID with a second value, in the list view and mirrors
' it to Config\PriorityTable.txt under the startup folder. Load fills the list from the file and
' renumbers the rows. The add and delete buttons change the list and then rewrite the whole file
' through SavePriorityTable. The key filters limit what can be typed into the two input boxes.
Imports System.IO

Namespace SMSPro
Public Class PriorityAlarmTable

    ''' <summary>
    ''' Passes digits, control keys such as Backspace, and a '.' only while the box has none; And
    ''' binds tighter than Or, so only the dot test depends on the current text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim dec As TextBox = sender
        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And (dec.Text.IndexOf(".") < 0)) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, j As Integer
        Dim flag As Boolean = False
        j = ListView1.Items.Count

        ' A match stops the scan with flag True; an empty list or no match leaves it False.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(1).Text = TextBox1.Text Then
                flag = True
                MessageBox.Show("lỗi trùng ID")
                Exit For
            Else
                flag = False
            End If
        Next i

        ' Adds a row only for a new ID with a non-empty second box; the file is rewritten either
        ' way.
        If (flag = False) And (TextBox2.TextLength > 0) Then
            ListView1.Items.Add(j)
            ListView1.Items(j).SubItems.Add(TextBox1.Text)
            ListView1.Items(j).SubItems.Add(TextBox2.Text)
            ListView1.Items(j).SubItems.Add("")
            TextBox1.Text = ""
            TextBox2.Text = ""
        End If

        SavePriorityTable()


    End Sub

    Private Sub PriorityAlarmTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Throws if the file is missing. Each line's first field is dropped and replaced by the
        ' row number i+1.
        Dim priority_file As New StreamReader(Application.StartupPath + "\Config\PriorityTable.txt")
        Dim line As String = ""
        Dim myarray As Array
        Dim i As Integer = 0
        Do
            line = priority_file.ReadLine
            If line IsNot Nothing Then
                ListView1.Items.Add(i)
                myarray = Split(line, ",")
                ListView1.Items(i).SubItems.Add(i)
                ListView1.Items(i).SubItems(0).Text = (i + 1).ToString
                ' A saved line "1,7,2/3," splits into four fields, filling columns 1 to 3 with
                ' "7", "2/3" and the empty text after the last comma; errors in this loop are
                ' ignored.
                For v = 1 To myarray.Length - 1
                    Try
                        ListView1.Items(i).SubItems.Add(v)
                        ListView1.Items(i).SubItems(v).Text = myarray(v)
                    Catch ex As Exception

                    End Try
                Next
            End If
            i = i + 1
        Loop Until line Is Nothing
        priority_file.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim kq As DialogResult
        kq = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If kq = System.Windows.Forms.DialogResult.Cancel Then
        ElseIf kq = System.Windows.Forms.DialogResult.OK Then
            Try
                ' With no selection, SelectedItems(0) throws and nothing is removed; the file is
                ' rewritten below even after Cancel.
                ListView1.Items.Remove(ListView1.SelectedItems(0))
            Catch ex As Exception

            End Try
        End If

        SavePriorityTable()

    End Sub

    Private Sub SavePriorityTable()
        Dim priority_file As StreamWriter
        ' Overwrites the file, writing columns 0 to 2 of each row, each followed by a comma.
        priority_file = New StreamWriter(Application.StartupPath + "\Config\PriorityTable.txt")
        Dim i As Integer
        Dim item_text As String

        For i = 0 To ListView1.Items.Count - 1
            item_text = item_text + ListView1.Items(i).SubItems(0).Text + ","
            item_text = item_text + ListView1.Items(i).SubItems(1).Text + ","
            item_text = item_text + ListView1.Items(i).SubItems(2).Text + ","
            priority_file.WriteLine(item_text)
            item_text = ""
        Next
        priority_file.Close()

    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim dec As TextBox = sender
        ' Passes digits, control keys and a '/' only while the text holds no '.'.
        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "/" And (dec.Text.IndexOf(".") < 0)) = False Then
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
