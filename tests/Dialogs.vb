Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user's part: answers the modal message boxes and clicks as the controls would.
''' </summary>
Module Dialogs

    ''' <summary>Invokes a Private handler of the form as its control's event would.</summary>
    Sub Handle(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

End Module
