' Keeps Adresse entries keyed by an integer index and tracks whether any of them changed. The
' indexer subscribes to the changed event of each stored item. As a result, both assignments and
' edits made inside an item set the dirty flag and raise this collection's changed event.
' resetDirty clears the flag here and on every item.
Namespace EVVONEX.DocServer
Public Class Schuldners

    Private _Items As New Dictionary(Of Integer, Adresse)

    Public Event changed(ByVal sender As Object, ByVal eventargs As EventArgs)

    Private WithEvents _item As Adresse


    ''' <summary>
    ''' Getting a missing index throws KeyNotFoundException. Setting an existing index moves the
    ''' handler from the old item to the new one before marking the collection dirty. Errors while
    ''' attaching or detaching handlers are swallowed.
    ''' </summary>
    Default Public Property Item(index As Integer) As Adresse
        Get
            Return _Items(index)
        End Get
        Set(ByVal value As Adresse)
            If _Items.ContainsKey(index) Then
                Try
                    RemoveHandler _Items(index).changed, AddressOf _item_changed
                Catch ex As Exception

                End Try

                _Items(index) = value

                Try
                    AddHandler _Items(index).changed, AddressOf _item_changed
                Catch ex As Exception

                End Try

                _dirty = True
                RaiseEvent changed(Me, EventArgs.Empty)
            Else
                _Items.Add(index, value)
                Try
                    AddHandler _Items(index).changed, AddressOf _item_changed
                Catch ex As Exception

                End Try

                _dirty = True
                RaiseEvent changed(Me, EventArgs.Empty)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Detaches the handler before removing the item, but leaves the dirty flag unchanged and
    ''' raises no changed event. An unknown index is ignored.
    ''' </summary>
    Public Sub RemoveItem(index As Integer)
        If _Items.ContainsKey(index) Then
            Try
                RemoveHandler _Items(index).changed, AddressOf _item_changed
            Catch ex As Exception

            End Try
            Try
                _Items.Remove(index)
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private _dirty As Boolean

    Public ReadOnly Property isDirty As Boolean
        Get
            Return _dirty
        End Get
    End Property


    Private Sub _item_changed(ByVal sender As Object, ByVal eventargs As System.EventArgs)
        _dirty = True
        RaiseEvent changed(Me, EventArgs.Empty)
    End Sub

    Public Sub resetDirty()
        _dirty = False
        If _Items IsNot Nothing Then
            For Each index As Integer In _Items.Keys
                _Items(index).resetDirty()
            Next
        End If
    End Sub
End Class
End Namespace
