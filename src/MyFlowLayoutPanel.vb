Public Class MyFlowLayoutPanel
    Inherits Global.System.Windows.Forms.FlowLayoutPanel

    ''' <summary>
    ''' Every MyListItem forwards its clicks here: the item keyed keyname is selected and every
    ''' other item in the panel is unselected.
    ''' </summary>
    Friend Sub MyListItemClick(ByVal keyname As String)
        For Each c As Control In Me.Controls
            Dim item As MyListItem = TryCast(c, MyListItem)
            If Not item Is Nothing Then
                item.Selected = (item.ListKeyname = keyname)
            End If
        Next
    End Sub

End Class
