' Keeps a list of sites in ListView1 and mirrors it to a text file at Application.StartupPath +
' Main.path_Sites, one row per line with fields separated by "/". On load the file fills the list,
' rows are coloured by status, and the IDs of enabled rows are published to Main.list_sites and
' Main.Max_sites. Adding, deleting, enabling and disabling each edit the ListView first and then
' rewrite the whole file through save_site_list. Columns are 0 serial, 1 name, 2 node ID, 3 the
' ComboBox3 value (also read as the "Enable"/"Disable" status), 4 note.
Imports System.IO

Namespace SMSPro
Public Class Frm_Sites
    ''' <summary>
    ''' Order matters: the rows must be loaded from the file before they can be coloured or their
    ''' enabled IDs published.
    ''' </summary>
    Private Sub Frm_SiteList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadlist_site()
        listv_change_color()
        update_list_sites()
    End Sub

    Private Sub listView1_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles ListView1.DrawColumnHeader
        ' Only Center and Right are mapped, so left-aligned headers keep the StringFormat default
        ' Near alignment.
        Dim centerSF As StringFormat = New StringFormat

        If e.Header.TextAlign = HorizontalAlignment.Center Then

            centerSF.Alignment = StringAlignment.Center

        ElseIf e.Header.TextAlign = HorizontalAlignment.Right Then

            centerSF.Alignment = StringAlignment.Far

        End If
        e.DrawBackground()
        e.Graphics.FillRectangle(Brushes.SteelBlue, e.Bounds)

        ' The font and the format are created on every header draw and disposed at its end.
        Dim headerFont As Font = New Font("Arial", 8, FontStyle.Bold)

        e.Graphics.DrawString(e.Header.Text, headerFont, Brushes.White, e.Bounds, centerSF)
        headerFont.Dispose()
        centerSF.Dispose()

    End Sub
    ''' <summary>
    ''' Strips "/" from the text fields because "/" separates fields in the saved file. The serial
    ''' is one past the row count, as site_serials numbers rows from 1. Saves the whole list after adding.
    ''' </summary>
    Private Function AddSite(ByVal nodename As String, ByVal nodeID As Integer, ByVal nodetype As String, ByVal note As String)
        Dim _listview_item As New ListViewItem 'bien luu dong Listview 
        ' With 3 rows already present, the new row gets the serial "4".
        Dim number_row As Integer = ListView1.Items.Count + 1
        ' Items.Add creates and returns the row with image index 0, replacing the item made on the
        ' line above.
        _listview_item = ListView1.Items.Add(number_row.ToString, 0) 'them dong vao ListView

        ' Sub-items 1 to 4 hold name, ID, type and note, the indexes that get_site_name,
        ' get_site_ID and the status checks read.
        _listview_item.SubItems.Add(nodename.Replace("/", ""))
        _listview_item.SubItems.Add(nodeID.ToString)
        _listview_item.SubItems.Add(nodetype.Replace("/", ""))
        _listview_item.SubItems.Add(note.Replace("/", ""))
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox3.Text = ""
        TextBox3.Text = ""
        save_site_list()
    End Function
    Private Sub EXITToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EXITToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim nodename As String
        Dim nodeID As Integer
        Dim nodetype As String
        Dim note As String = ""
        ' An empty box, the exact text "0" and an ID that is not a board address (a whole number
        ' from 1 to 255) are rejected here.
        If TextBox2.Text = "0" Or TextBox2.Text = "" Then
            MessageBox.Show("Node ID phải khác 0")
        ElseIf Not Integer.TryParse(TextBox2.Text, nodeID) OrElse nodeID < 1 OrElse nodeID > 255 Then
            MessageBox.Show("Node ID phải là số nguyên từ 1 đến 255")
        ElseIf (TextBox3.Text = "") Then
            MessageBox.Show("Nhập đầy đủ thông tin mô tả")
        ElseIf TextBox1.Text = "" Then
            MessageBox.Show("Yêu cầu nhập tên Node")
        Else
            nodename = TextBox1.Text
            nodetype = ComboBox3.Text
            note = TextBox3.Text
            AddSite(nodename, nodeID, nodetype, note)
        End If
        ' This runs after every click, including rejected input, so Main reloads its icons either
        ' way.
        Main.load_icon_list()
    End Sub
    Public Sub save_site_list()
        ' The StreamWriter overwrites the file, and every row is written again in list order.
        Dim writeFile As New StreamWriter(Application.StartupPath + Main.path_Sites) 'ghi file 

        Dim i As Integer
        For i = 0 To ListView1.Items.Count - 1
            ' Each field is followed by "/", so a row is saved as "1/Kho/5/Enable/note/" with a
            ' trailing separator.
            writeFile.Write(ListView1.Items(i).Text + "/") 'lưu số thứ tự
            For k = 1 To ListView1.Items(i).SubItems.Count - 1
                writeFile.Write(ListView1.Items(i).SubItems(k).Text + "/") 'lưu nhiều trường thông tin khác
            Next
            writeFile.Write(vbCrLf) 'xuống dòng
        Next
        writeFile.Close() 'ngắt kết nối
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        xoadong()
    End Sub
    Private Sub xoadong()
        ' On OK the first selected row is removed. With no selection, SelectedItems(0) throws and
        ' the empty Catch ignores it.
        Dim thongbao As DialogResult = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If thongbao = DialogResult.Cancel Then

        ElseIf thongbao = DialogResult.OK Then
            Try
                ListView1.Items.Remove(ListView1.SelectedItems(0))
            Catch ex As Exception
            End Try
        End If
        ' Serials are renumbered and the file saved even after Cancel.
        site_serials()
        save_site_list()
        Main.load_icon_list()
    End Sub

    Private Sub XóaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XóaToolStripMenuItem.Click
        ' SelectedItems(0) exists here because MouseUp opens this menu only while a row is
        ' selected.
        ListView1.SelectedItems(0).SubItems(3).Text = "Disable"
        update_list_sites()
        listv_change_color()
        save_site_list()

    End Sub

    ''' <summary>
    ''' This is also wired to ListView1.ContextMenuStripChanged, so it runs when that property
    ''' changes, not only on a menu click.
    ''' </summary>
    Private Sub ChỉnhSửaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChỉnhSửaToolStripMenuItem.Click, ListView1.ContextMenuStripChanged
        ListView1.SelectedItems(0).SubItems(3).Text = "Enable"
        update_list_sites()
        listv_change_color()
        save_site_list()
    End Sub

    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown

    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick

    End Sub

    Private Sub ListView1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView1.MouseUp
        ' A right click opens the menu only with a selection, which keeps the SelectedItems(0)
        ' reads in both menu handlers valid.
        If (e.Button = MouseButtons.Right) Then
            If (ListView1.SelectedItems.Count > 0) Then
                ContextMenuStrip1.Show(ListView1, e.Location)
            End If
        End If
    End Sub

    Private Sub XuấtFileCsvToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim cb As ComboBox = sender
        ' Only digits, control keys such as Backspace, and one "." are let through. With "1.2"
        ' already typed, a second "." is swallowed because IndexOf finds the first one.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And cb.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim textb As TextBox = sender
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And textb.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim cb As ComboBox = sender
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And cb.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub ComboBox4_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim cb As ComboBox = sender
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And cb.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub
    Private Sub loadlist_site()
        ' The saved format has one row per line, with the serial first and the sub-items after it,
        ' each followed by "/".
        Dim readFile As New StreamReader(Application.StartupPath + Main.path_Sites) 'đọc file
        ' The first type entry is preselected when the combo box has any items.
        If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
        Dim temp As String = ""
        Do While Not readFile.EndOfStream ' chạy cho hết file
            temp = readFile.ReadLine 'đọc 1 dòng
            Dim info As String() = temp.Split("/") 'cắt dòng đã đọc ra thành từng đoạn dựa sự xuất hiện của ký tự /
            Dim _listview_item As New ListViewItem(info(0)) ' đưa phần tử đầu tiên của mảng vào listview_item
            ' Splitting "1/Kho/5/Enable/note/" gives 6 pieces. The last piece is the empty text
            ' after the trailing "/", so only pieces 1 to 4 become sub-items.
            For i As Integer = 1 To info.Count - 2 'bỏ phần tử cuối mảng ra khi đưa vào listview
                _listview_item.SubItems.Add(info(i))
            Next
            ListView1.Items.AddRange(New ListViewItem() {_listview_item}) 'add dữ liệu vào list view 1
        Loop
        readFile.Close() 'ngắt kết nối file
    End Sub
    Private Sub site_serials()
        ' Column 0 is rewritten as 1 to n in display order, so after row 2 of 4 is deleted the
        ' rows read 1, 2, 3.
        For dong = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(dong).SubItems.Item(0).Text = (dong + 1).ToString
        Next
    End Sub
    Public Function get_site_name(ByVal siteID As Integer)
        For dong = 0 To ListView1.Items.Count - 1
            ' IDs are compared as text, so a stored "05" does not match 5. The first matching row
            ' wins, and "" is returned when none matches.
            If ListView1.Items.Item(dong).SubItems.Item(2).Text = siteID.ToString Then
                Return ListView1.Items.Item(dong).SubItems.Item(1).Text
            End If
        Next
        Return ""
    End Function
    Public Function get_site_ID(ByVal sitename As String)
        For dong = 0 To ListView1.Items.Count - 1
            If ListView1.Items.Item(dong).SubItems.Item(1).Text = sitename Then
                ' The ID is returned as its column text, not as an integer, and "" is returned
                ' when no name matches.
                Return ListView1.Items.Item(dong).SubItems.Item(2).Text
            End If
        Next
        Return ""
    End Function
    Private Sub update_list_sites()
        Dim i As Integer = 0
        ' For rows Enable(3), Disable(7), Enable(9), list_sites(0)="3", list_sites(1)="9" and
        ' Max_sites=2. Slots past Max_sites keep older values, so readers should use only the
        ' first Max_sites entries.
        For dong = 0 To ListView1.Items.Count - 1
            If ListView1.Items.Item(dong).SubItems.Item(3).Text = "Enable" Then
                Main.list_sites(i) = ListView1.Items.Item(dong).SubItems.Item(2).Text
                i = i + 1
            End If
        Next
        Main.Max_sites = i
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim textb As TextBox = sender
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And textb.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub listv_change_color()
        For dong = 0 To ListView1.Items.Count - 1
            ' Any status other than exactly "Disable" gets the Gainsboro background.
            If ListView1.Items.Item(dong).SubItems.Item(3).Text = "Disable" Then
                ListView1.Items.Item(dong).BackColor = Color.Yellow
            Else
                ListView1.Items.Item(dong).BackColor = Color.Gainsboro
            End If

        Next
    End Sub
End Class
End Namespace
