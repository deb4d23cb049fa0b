''' <summary>
''' Logs change notifications to the console, assigns each argument to strClientName in turn, then
''' prints its final value.
''' </summary>
Module Program
    Sub Main(args As String())
        SubscribeToPropertyChanged(Sub(n, v) Console.WriteLine($"{n} changed to {v}"))
        For Each name In args
            strClientName = name
        Next
        Console.WriteLine(strClientName)
    End Sub
End Module
