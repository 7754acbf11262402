''' <summary>
''' The forms' grid. Each form sets its grid's headers, widths, formats and hidden columns once, in
''' Load, and binds the grid again after every change; .NET Framework's grid keeps those settings
''' for the columns that come back with the same name and type. Mono's grid drops the columns and
''' makes new ones instead, so this grid hands each old column's settings to its new twin.
''' </summary>
Public Class BoundGridView
    Inherits DataGridView

    Private ReadOnly removedColumns As New Dictionary(Of String, DataGridViewColumn)

    Protected Overrides Sub OnColumnRemoved(ByVal e As DataGridViewColumnEventArgs)
        If e.Column.DataPropertyName <> "" Then removedColumns(e.Column.DataPropertyName) = e.Column
        MyBase.OnColumnRemoved(e)
    End Sub

    Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
        Dim old As DataGridViewColumn = Nothing
        If removedColumns.TryGetValue(e.Column.DataPropertyName, old) AndAlso old.ValueType Is e.Column.ValueType Then
            e.Column.HeaderText = old.HeaderText
            e.Column.Visible = old.Visible
            e.Column.Width = old.Width
            e.Column.DefaultCellStyle = old.DefaultCellStyle
        End If
        removedColumns.Remove(e.Column.DataPropertyName)
        MyBase.OnColumnAdded(e)
    End Sub
End Class
