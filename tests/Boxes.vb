Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Boxes
    ''' <summary>
    ''' Runs the action, closing each message box that it shows, and gives back the boxes' texts
    ''' (Mono's message box keeps its text in msgbox_text).
    ''' </summary>
    Public Function Closing(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Clicks the button and gives back the texts of the message boxes that it shows.
    ''' </summary>
    Public Function Click(button As Button) As List(Of String)
        Return Closing(AddressOf button.PerformClick)
    End Function
End Module
