' Holds an integer state and raises PropertyChanged for "State" only when an assignment actually
' changes the value.
Imports System.ComponentModel
Public Class RunState
    Implements INotifyPropertyChanged
    Private Const DUMMY As Integer = 9
    ''' <summary>
    ''' Starts at 9, so the first assignment of any other value raises the event.
    ''' </summary>
    Private _State As Integer = DUMMY

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property State As Integer
        Get
            Return _State
        End Get
        Set(ByVal value As Integer)
            If _State <> value Then
                _State = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("State"))
            End If
        End Set
    End Property
End Class
