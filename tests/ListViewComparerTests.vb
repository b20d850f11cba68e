''' <summary>
''' Checks ListViewComparer on column 1, ascending: "9" sorts before "10" because numbers compare by
''' value, other text compares as strings, and a missing column 1 equals an empty one.
''' </summary>
Public Class ListViewComparerTests

    Private Shared Function Compare(x As ListViewItem, y As ListViewItem) As Integer
        Return New WotCom.ListViewComparer(1, SortOrder.Ascending).Compare(x, y)
    End Function

    <Fact>
    Sub ComparesNumbersAsNumbersAndOtherTextAsStrings()
        Assert.True(Compare(New ListViewItem({"COM:", "9"}), New ListViewItem({"COM:", "10"})) < 0)
        Assert.True(Compare(New ListViewItem({"COM:", "COM"}), New ListViewItem({"COM:", "Bluetooth"})) > 0)
    End Sub

    <Fact>
    Sub ItemWithoutTheSubItemComparesAsEmpty()
        Assert.Equal(0, Compare(New ListViewItem("COM:"), New ListViewItem({"COM:", ""})))
    End Sub
End Class
