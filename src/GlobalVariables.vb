Option Infer On

Public Module GlobalVariables
    Dim _strClientName As String = Nothing
    Private Delegate Sub PropertyChangedHandler(propertyName As String, propertyValue As Object)
    Private Event PropertyChanged As PropertyChangedHandler
    Public Property strClientName As String
        Get
            Return _strClientName
        End Get
        Set(value As String)
            'Assign the value only if the new value is different from the current one
            If SetIfChanged(value, _strClientName) Then
                ' The field is already updated here, so handlers reading strClientName see the new
                ' name.
                RaiseEvent PropertyChanged("strClientName", value)
            End If

        End Set
    End Property
    ''' <summary>
    ''' storage is the backing field, overwritten in place; True only when replaced.
    ''' </summary>
    Friend Function SetIfChanged(Of T)(
        ByVal value As T,
        ByRef storage As T) As Boolean
        ' Shared Object.Equals treats two Nothing values as equal and compares strings by exact,
        ' case-sensitive value, so re-assigning the same name raises nothing.
        If Not Object.Equals(value, storage) Then
            storage = value
            Return True
        Else
            Return False
        End If
    End Function
    Friend Sub SubscribeToPropertyChanged(
        callback As Action(Of String, Object)
    )
        AddHandler PropertyChanged, Sub(name, value) callback(name, value)
    End Sub

End Module
