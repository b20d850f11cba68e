' Lists the computer's COM ports in a dialog. On load, PortList runs two WMI queries:
' Win32_PnPEntity names containing "(COM" fill identPnpPorts, and Win32_SerialPort rows fill
' identSerialPorts. Both dictionaries are keyed by the bare port number text. Any PnP port missing
' from the serial list is merged into it, then each entry becomes a ListView row sorted by port
' number with ListViewComparer.
Imports System
Imports System.Management


Public Class dlgComPort

    ''' <summary>
    ''' Keyed by port number without the "COM" prefix, e.g. "3", with the device's display name as
    ''' the value.
    ''' </summary>
    Dim identPnpPorts As New Dictionary(Of String, String)
    Dim identSerialPorts As New Dictionary(Of String, String)
    Dim portNameData, comPortNumber As String

    Private Sub dlgComPort_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim opa As Integer

        For opa = 0 To 100
            Me.Opacity = opa
        Next

        ListView1.Refresh()
        ' The wait cursor stays on through both WMI queries and is reset once the results are
        ' merged, before the rows are built.
        Me.Cursor = Cursors.WaitCursor 'Change the form cursor to hour glass...
        PortList()


    End Sub
    Private Sub PortList()


        Dim item As ListViewItem

        ' Any WMI failure is swallowed, so the list is built from whatever entries were gathered
        ' before the exception.
        Try
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("\root\CIMV2", _
            "Select Name from Win32_PnPEntity")

            For Each queryObj As ManagementObject In searcher.Get()
                If Convert.ToString(queryObj("Name")).ToUpper.Contains("(COM") Then
                    portNameData = queryObj("Name").ToString
                    ' For "USB Serial Port (COM4)", the text after "(COM" is "4)", and trimming
                    ' the ")" leaves the key "4".
                    comPortNumber = queryObj("Name").ToString.Substring(queryObj("Name").ToString.IndexOf("(COM") + 4)
                    comPortNumber = comPortNumber.TrimEnd(")")
                    ' A port number seen twice keeps its first entry.
                    If identPnpPorts.ContainsKey(comPortNumber) = False Then identPnpPorts.Add(comPortNumber, portNameData)
                End If

            Next


        Catch ex As Exception

        End Try

        Try
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher("\root\CIMV2", _
                                               "Select DeviceID, Name, ProviderType from win32_SerialPort")

            For Each queryObj As ManagementObject In searcher.Get()
                portNameData = Convert.ToString(queryObj("ProviderType")) & " - " & Convert.ToString(queryObj("Name"))
                ' A DeviceID such as "COM3" becomes "3", the same key form as the PnP keys, so the
                ' merge below can match them.
                comPortNumber = queryObj("DeviceID").ToString.Substring(3)
                ' If a DeviceID repeats, Add throws, and the Catch ends this loop early.
                identSerialPorts.Add(comPortNumber, portNameData)

            Next
        Catch ex As Exception

        End Try


        ' Serial-port descriptions win for a port found by both queries; PnP names only fill in
        ' ports the serial query missed.
        For Each kvp As KeyValuePair(Of String, String) In identPnpPorts
            If identSerialPorts.ContainsKey(kvp.Key) = False Then
                identSerialPorts.Add(kvp.Key, kvp.Value)
            End If
        Next

        ListView1.Items.Clear()

        Me.Cursor = Cursors.Default
        For Each kvp As KeyValuePair(Of String, String) In identSerialPorts
            item = New ListViewItem
            ' Column 0 is the fixed label, column 1 the port number and column 2 the description,
            ' which is why the sorter uses column 1.
            item.Text = "COM:"

            item.SubItems.Add(kvp.Key)
            item.SubItems.Add(kvp.Value)
            ListView1.Items.Add(item)

        Next


        ' Sort.
        ListView1.ListViewItemSorter = New ListViewComparer(1, Windows.Forms.SortOrder.Ascending)

        ' Both keys are numeric, so the comparer orders them by value: "9" comes before "10",
        ' unlike plain text order.
        ListView1.Sort()


    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class

''' <summary>
''' Orders ListView items by the text of one column. It compares as numbers if both texts are
''' numeric, else as dates if both parse as dates, else as strings.
''' </summary>
Class ListViewComparer
    Implements IComparer
    Private m_ColumnNumber As Integer
    Private m_SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim item_x As ListViewItem = x
        Dim item_y As ListViewItem = y

        ' Get the sub-item values.
        Dim string_x As String
        ' A row without that column compares as "", which is not numeric, so it falls to the
        ' string comparison and sorts first when ascending.
        If item_x.SubItems.Count <= m_ColumnNumber Then
            string_x = ""
        Else
            string_x = item_x.SubItems(m_ColumnNumber).Text
        End If

        Dim string_y As String
        If item_y.SubItems.Count <= m_ColumnNumber Then
            string_y = ""
        Else
            string_y = item_y.SubItems(m_ColumnNumber).Text
        End If


        ' Compare them.
        If m_SortOrder = Windows.Forms.SortOrder.Ascending Then
            If IsNumeric(string_x) And IsNumeric(string_y) Then
                Return Val(string_x).CompareTo(Val(string_y))
            ElseIf IsDate(string_x) And IsDate(string_y) Then
                Return DateTime.Parse(string_x).CompareTo(DateTime.Parse(string_y))
            Else
                Return String.Compare(string_x, string_y)
            End If
        Else
            ' Descending order swaps the operands instead of negating the result.
            If IsNumeric(string_x) And IsNumeric(string_y) Then
                Return Val(string_y).CompareTo(Val(string_x))
            ElseIf IsDate(string_x) And IsDate(string_y) Then
                Return DateTime.Parse(string_y).CompareTo(DateTime.Parse(string_x))
            Else
                Return String.Compare(string_y, string_x)
            End If
        End If
    End Function
End Class
