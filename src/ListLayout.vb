Friend NotInheritable Class ListLayout
    ''' <summary>Sizes every column to the wider of its header and its content.</summary>
    Friend Shared Sub AutoSizeColumns(ByVal list As ListView)
        list.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub
End Class
