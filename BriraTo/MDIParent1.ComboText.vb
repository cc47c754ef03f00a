Partial Public Class MDIParent1

    ''' <summary>
    ''' A ComboBox of style DropDownList changes its text with its item. .NET then raises
    ''' TextChanged and after it SelectedIndexChanged; Mono's Windows Forms raises only
    ''' SelectedIndexChanged, so the screens' TextChanged handlers of such lists never ran. Each
    ''' such list of a screen made a child of this window gets TextChanged raised when its item
    ''' changes to a text that no TextChanged has told yet; on .NET, where TextChanged came first,
    ''' nothing more is raised.
    ''' </summary>
    Private Sub MDIParent1_ListsRaiseTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For Each c As Control In Controls
            If TypeOf c Is MdiClient Then
                RemoveHandler c.ControlAdded, AddressOf ChildListsRaiseTextChanged
                AddHandler c.ControlAdded, AddressOf ChildListsRaiseTextChanged
            End If
        Next
    End Sub

    Private Shared Sub ChildListsRaiseTextChanged(ByVal sender As Object, ByVal e As ControlEventArgs)
        ListsRaiseTextChanged(e.Control)
    End Sub

    Private Shared Sub ListsRaiseTextChanged(ByVal parent As Control)
        For Each c As Control In parent.Controls
            Dim list As ComboBox = TryCast(c, ComboBox)
            If list IsNot Nothing AndAlso list.DropDownStyle = ComboBoxStyle.DropDownList Then
                Dim told As String = list.Text
                AddHandler list.TextChanged, Sub() told = list.Text
                AddHandler list.SelectedIndexChanged,
                    Sub()
                        If list.Text <> told Then
                            GetType(Control).GetMethod("OnTextChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, New Object() {EventArgs.Empty})
                        End If
                    End Sub
            End If
            ListsRaiseTextChanged(c)
        Next
    End Sub
End Class
