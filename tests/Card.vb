' Folders that a test makes for the library, the card and the saves, with My.Settings pointed at them,
' and a way to answer the modal boxes that the forms open.
Public MustInherit Class Card
    Implements IDisposable

    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Library As String = Path.Combine(Root, "library")
    Protected ReadOnly Media As String = Path.Combine(Root, "card")
    Protected ReadOnly Games As String = Path.Combine(Media, "games")
    Protected ReadOnly Saves As String = Path.Combine(Root, "saves")

    Protected Sub New()
        For Each folder In {Library, Games, Saves}
            Directory.CreateDirectory(folder)
        Next
        My.Settings.LibraryPath = Library
        My.Settings.MediaPath = Media
        My.Settings.OnMediaLoc = "games"
        My.Settings.SavePath = Saves
        My.Settings.showwarn = True
    End Sub

    ' Runs the action; each modal form that opens meanwhile is handed to answer, once.
    Protected Shared Sub WhileModal(action As Action, answer As Action(Of Form))
        Dim answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each form In Application.OpenForms.Cast(Of Form).ToList()
                        If form.Modal AndAlso form.Visible AndAlso answered.Add(form) Then answer(form)
                    Next
                End Sub
            timer.Start()
            action()
        End Using
    End Sub

    ' Runs the action, answers each message box with the button named or else OK, and returns their texts.
    Protected Shared Function Boxes(action As Action, Optional button As String = "OK") As List(Of String)
        Dim texts As New List(Of String)
        WhileModal(action,
            Sub(box)
                texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                box.Controls.OfType(Of Button).First(Function(b) {button, "OK"}.Contains(b.Text.Replace("&", ""))).PerformClick()
            End Sub)
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Directory.Delete(Root, True)
    End Sub
End Class
