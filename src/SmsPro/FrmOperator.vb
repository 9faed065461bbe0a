Imports System.IO

Namespace SMSPro
''' <summary>
''' Keeps the SMS recipient list. On load it reads Operators.dat into ListView1. Adding or deleting
''' a row rewrites the whole file through save_operators. Every load and save then copies the third
''' column into Main.list_mobile_number and sets Main.Number_of_mobile, so the SMS sender always
''' works from the list as last shown here.
''' </summary>
Public Class FrmOperator
    Public path_Operators As String = "\Config\Operators.dat"

    Private Sub FrmOperator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sr As New StreamReader(Application.StartupPath + path_Operators)
        Do While Not sr.EndOfStream
            ' Lines are "serial/name/number/", so the trailing empty field is dropped.
            Dim asData() As String = sr.ReadLine().Split("/"c)
            Dim lsvRow As New ListViewItem(asData(0))
            ' For "1/Op A/0901/" the split gives four fields, so i runs 1 to 2 and adds "Op A" and
            ' "0901".
            For i = 1 To asData.Count - 2
                lsvRow.SubItems.Add(asData(i))
            Next
            ListView1.Items.Add(lsvRow)
        Loop
        sr.Close()
        ' This runs after the list is filled, so Main's numbers match the file from the start.
        update_mobile_number()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox2.Text = "" Then
            MessageBox.Show("Nhập số điện thoại")
        ElseIf ListView1.Items.Count > Main.MAX_NUMBER_MOBILE Then
            MessageBox.Show("Tối đa " + (Main.MAX_NUMBER_MOBILE + 1).ToString + " số điện thoại")
        Else
            ' The serial continues the 1..n numbering that delete keeps.
            Dim lsvRow As ListViewItem = ListView1.Items.Add((ListView1.Items.Count + 1).ToString)
            ' "/" is the file's field separator, so a slash left in a name would shift every later
            ' field when the file is reloaded.
            lsvRow.SubItems.Add(TextBox1.Text.Replace("/", ""))
            lsvRow.SubItems.Add(TextBox2.Text.Replace("/", ""))
            TextBox1.Text = ""
            TextBox2.Text = ""
            save_operators()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim mybox As DialogResult
        mybox = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If mybox = Windows.Forms.DialogResult.OK Then
            Try
                ' With nothing selected, SelectedItems(0) throws and the catch skips the removal,
                ' but the file is still rewritten below.
                ListView1.Items.Remove(ListView1.SelectedItems(0))
            Catch ex As Exception
            End Try
            ' Renumbers after a removal: deleting row 2 of 3 turns the old row 3 into row 2.
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Text = (i + 1).ToString
            Next
            save_operators()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Public Sub save_operators()
        ' The writer is opened without append, so the file is replaced by the current list.
        Dim sw As New StreamWriter(Application.StartupPath + path_Operators)
        For k = 0 To ListView1.Items.Count - 1
            sw.Write(ListView1.Items(k).Text + "/")
            For v = 1 To ListView1.Items(k).SubItems.Count - 1
                sw.Write(ListView1.Items(k).SubItems(v).Text + "/")
            Next
            sw.Write(vbCrLf)
        Next
        sw.Close()
        update_mobile_number()
    End Sub

    ''' <summary>
    ''' SmsTimer_Tick sends to list_mobile_number(0 .. Number_of_mobile), so Number_of_mobile is
    ''' the last filled index.
    ''' </summary>
    Private Sub update_mobile_number()
        ' Clearing first stops the numbers of deleted rows from staying past the new count.
        Array.Clear(Main.list_mobile_number, 0, Main.list_mobile_number.Length)
        For i = 0 To ListView1.Items.Count - 1
            Main.list_mobile_number(i) = ListView1.Items(i).SubItems(2).Text
        Next
        ' Stores the last filled index: -1 for an empty list, 0 for one operator.
        Main.Number_of_mobile = ListView1.Items.Count - 1
    End Sub
End Class
End Namespace
