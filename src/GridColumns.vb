Imports System.Runtime.CompilerServices

Module GridColumns
    ''' <summary>
    ''' The first visible column in display order: what GetFirstColumn(Visible) gives on .NET,
    ''' where Mono's gives Nothing.
    ''' </summary>
    <Extension()>
    Public Function FirstVisibleColumn(ByVal columns As DataGridViewColumnCollection) As DataGridViewColumn
        Return columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
    End Function
End Module
