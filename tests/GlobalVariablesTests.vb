''' <summary>
''' Checks that assigning Acme, Acme, ACME, Nothing notifies three times: the repeat is skipped, a
''' case change counts, the handler already sees the stored value, and Nothing ends as null.
''' </summary>
Public Class GlobalVariablesTests
    <Fact>
    Sub NotifiesOncePerRealChange()
        Dim seen As New List(Of String)
        SubscribeToPropertyChanged(Sub(n, v) seen.Add($"{n}={v}|{strClientName}"))
        For Each name In {"Acme", "Acme", "ACME", Nothing}
            strClientName = name
        Next
        Assert.Equal({"strClientName=Acme|Acme", "strClientName=ACME|ACME", "strClientName=|"}, seen)
        Assert.Null(strClientName)
    End Sub
End Class
