Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user's part: answers the modal message boxes and clicks as the controls would.
''' </summary>
Module Dialogs

    Private ticker As Timer

    ''' <summary>
    ''' Answers the message boxes that open from now on with the given buttons, in turn, and
    ''' returns the list that their texts are added to. Boxes beyond the answers are closed, until
    ''' the next call replaces this one.
    ''' </summary>
    Function Answer(ByVal ParamArray buttons() As String) As List(Of String)
        Dim texts As New List(Of String)
        Dim pending As New Queue(Of String)(buttons)
        If ticker IsNot Nothing Then ticker.Dispose()
        ticker = New Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                texts.Add(Field(box, "msgbox_text"))
                If pending.Count = 0 Then box.Close() : Return
                Dim wanted As String = pending.Dequeue()
                CType(Field(box, "buttons"), Button()).First(Function(b) b IsNot Nothing AndAlso b.Text = wanted).PerformClick()
            End Sub
        ticker.Start()
        Return texts
    End Function

    Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Invokes a Private handler of the form as its control's event would.</summary>
    Sub Handle(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

End Module
