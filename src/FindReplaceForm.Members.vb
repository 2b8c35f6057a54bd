Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OptionsButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Sets the text of a label or list cell. The workers call this, so the change is made on the
    ''' thread that owns owner.
    ''' </summary>
    Sub SetStatus(ByVal owner As Control, ByVal target As Object, ByVal text As String)
        If owner.InvokeRequired Then
            owner.Invoke(New Action(Sub() target.Text = text))
        Else
            target.Text = text
        End If
    End Sub

    ''' <summary>
    ''' Sets the named Integer property (such as Maximum or Value) of target.
    ''' </summary>
    Sub SetProgress(ByVal owner As Control, ByVal target As Object, ByVal value As Integer, ByVal propertyName As String)
        If owner.InvokeRequired Then
            owner.Invoke(New Action(Sub() CallByName(target, propertyName, CallType.Let, value)))
        Else
            CallByName(target, propertyName, CallType.Let, value)
        End If
    End Sub

    ''' <summary>
    ''' Adds a file row (name, full path, empty status) to list, and a copy to master when that is
    ''' another list.
    ''' </summary>
    Sub AddFileRow(ByVal list As ListView, ByVal master As ListView, ByVal imageIndex As Integer, ByVal title As String, ByVal path As String)
        If list.InvokeRequired Then
            list.Invoke(New Action(Sub() AddFileRow(list, master, imageIndex, title, path)))
            Exit Sub
        End If
        Dim item As New ListViewItem(New String() {title, path, StringTable.GetString31()}, imageIndex)
        list.Items.Add(item)
        If master IsNot list Then master.Items.Add(CopyOfItem(item))
        AppState.InfoRead = True
    End Sub

End Class
