''' <summary>
''' Answers the modal dialogs (MsgBox, InputBox, the file dialog) that the program opens while a
''' test drives it: each takes the next answer, a button's caption or the text to type into its
''' box ("OK" once none are left), and the text of each message box is kept in Messages.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly Queue As New Queue(Of String)
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents Ticker As New Timer()

    Public Sub New()
        Ticker.Interval = 50
        Ticker.Start()
    End Sub

    Public Sub Add(ByVal ParamArray Answers() As String)
        For Each Answer As String In Answers
            Queue.Enqueue(Answer)
        Next
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(Form) Form.Modal AndAlso Form.Visible).ToList()
            Dim Text = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If Text IsNot Nothing Then Messages.Add(CStr(Text.GetValue(Dialog)))
            Dim Answer As String = If(Queue.Count > 0, Queue.Dequeue(), "OK")
            Dim Controls As List(Of Control) = AllControls(Dialog)
            Dim Buttons = Controls.OfType(Of Button)()
            Dim Pick As Button = Buttons.FirstOrDefault(Function(Button) Caption(Button) = Answer)
            If Pick Is Nothing Then
                ' Not a caption: typed into the dialog's box, then accepted.
                Controls.First(Function(Box) TypeOf Box Is TextBox OrElse _
                    (TypeOf Box Is ComboBox AndAlso CType(Box, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = Answer
                Pick = Buttons.First(Function(Button) Caption(Button) = "OK" OrElse Caption(Button) = "Open")
            End If
            Pick.PerformClick()
        Next
    End Sub

    Private Shared Function Caption(ByVal Button As Button) As String
        Return Button.Text.Replace("&", "")
    End Function

    Private Shared Function AllControls(ByVal Parent As Control) As List(Of Control)
        Dim Found As New List(Of Control)
        For Each Child As Control In Parent.Controls
            Found.Add(Child)
            Found.AddRange(AllControls(Child))
        Next
        Return Found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
