''' <summary>
''' Reads and sets a listboxPlus selection through the id of its databaseReady items, and uses -1 to
''' mean no usable selection.
''' </summary>
Module modControls
    Public Function IDSeleccionado_get(ByRef l As ownControls.listboxPlus) As Long
        Try
            ' Index 0 counts as no selection, just like -1. A failed cast also returns -1.
            If l.SelectedIndex > 0 Then
                IDSeleccionado_get = CType(l.SelectedItem, database.databaseReady).id
            Else
                IDSeleccionado_get = -1
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Sub IDSeleccionado_set(ByRef l As ownControls.listboxPlus, ByVal value As Long)
        If l.Items.Count > 0 Then
            Try
                ' Selects the first item with a matching id. With no match the selection stays as
                ' it was, and exceptions are swallowed.
                For Each item As database.databaseReady In l.Items
                    If item.id = value Then
                        l.SelectedItem = item
                        Exit Sub
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub
End Module
