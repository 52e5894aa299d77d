' Keeps postings in a doubly linked list in ascending date order, where any node can act as the
' handle to the whole list by walking PreviousItem and NextItem. New postings go in through
' AddSorted, which walks from the called node to the right slot. Each node listens to its own
' posting: a date change makes the node move itself by swapping with neighbours, and an amount
' change only marks it. In both cases the node and every node after it are flagged through
' SetNeedsRecalc, so the flagged nodes always form a run that reaches the end of the list.
' GetFirstNeedsRecalc finds the start of that run. Listeners are told through the Resorted event.
Option Explicit On
Option Strict On

Namespace FA367.DocServer
    Public Class LinkedPosting(Of T As Interfaces.IDatedPosting)
        ' 20190722
        <Flags>
        Public Enum PostingDataChangedEnum
            [Date] = 1
            Amount = 2
            InterestRate = 4
        End Enum
        Public Class LinkedPostingEventArgs
            Inherits EventArgs

            Public LinkedPosting As LinkedPosting(Of T)
            Public ValueChanged As PostingDataChangedEnum

        End Class
        ''' <summary>
        ''' Raised by both change handlers below, after the list has been updated.
        ''' </summary>
        Public Event Resorted(ByVal sender As Object, ByVal e As LinkedPostingEventArgs)
        Public Event ValueChanged(ByVal sender As Object, ByVal e As LinkedPostingEventArgs)

        ''' <summary>
        ''' Subscribing here means the node reacts to every later date or amount change of the
        ''' posting it wraps.
        ''' </summary>
        Public Sub New(pos As T)
            _Item = pos
            AddHandler pos.DateChanged, AddressOf _Item_DateChanged
            AddHandler pos.AmountChanged, AddressOf _Item_AmountChanged
        End Sub

        Private WithEvents _PreviousItem As LinkedPosting(Of T)
        Private _NextItem As LinkedPosting(Of T)

        Private _Item As T
        Public ReadOnly Property Item As T
            Get
                Return CType(_Item, T)
            End Get
        End Property

        ''' <summary>
        ''' Only ever set to True in this class, through SetNeedsRecalc, which also flags all
        ''' successors.
        ''' </summary>
        Private _NeedsRecalc As Boolean
        Public ReadOnly Property NeedsRecalc As Boolean 'readonly, changed 20170511
            Get
                Return _NeedsRecalc
            End Get
        End Property

        Public Property PreviousItem As LinkedPosting(Of T)
            Get
                Return _PreviousItem
            End Get
            Set(value As LinkedPosting(Of T))
                _PreviousItem = value
            End Set
        End Property
        Public Property NextItem As LinkedPosting(Of T)
            Get
                Return _NextItem
            End Get
            Set(value As LinkedPosting(Of T))
                _NextItem = value
            End Set
        End Property
        ''' <summary>
        ''' Recurses once per following node, so on a list of n nodes the call depth can reach n.
        ''' </summary>
        Public Sub SetNeedsRecalc()
            _NeedsRecalc = True
            If _NextItem IsNot Nothing Then
                _NextItem.SetNeedsRecalc()
            End If
        End Sub
        ''' <summary>
        ''' Moving later: the node is flagged first, while every node it will pass is still after
        ''' it, so those are flagged too. Moving earlier or staying: it moves first and is flagged
        ''' afterwards, so the nodes it jumped over, now behind it, get flagged. Example with dates
        ''' 1, 5, 9 where the 9 becomes 3: it has no next node, so SwitchPrevious passes the 5 and
        ''' stops at the 1, giving 1, 3, 5, and then 3 and 5 are flagged.
        ''' </summary>
        Public Sub ReSort()
            If NextItem IsNot Nothing AndAlso Item.Date > NextItem.Item.Date Then
                SetNeedsRecalc()
                Do While SwitchNext()
                Loop 'bubble down
            Else
                Do While SwitchPrevious()
                Loop
                SetNeedsRecalc()
            End If
        End Sub


        ''' <summary>
        ''' Links the new node between this node and its old successor without looking at dates, so
        ''' callers must choose the spot.
        ''' </summary>
        Private Function AddAfter(pos As T) As LinkedPosting(Of T)

            Dim newlink As New LinkedPosting(Of T)(pos)
            newlink.PreviousItem = Me
            newlink.NextItem = _NextItem
            If Not IsNothing(_NextItem) Then
                _NextItem.PreviousItem = newlink
            End If
            _NextItem = newlink
            Return newlink

        End Function
        ''' <summary>
        ''' Mirror of AddAfter. The old predecessor's forward link is set through its field.
        ''' </summary>
        Private Function AddBefore(pos As T) As LinkedPosting(Of T)
            Dim newlink As New LinkedPosting(Of T)(pos)

            newlink.NextItem = Me
            newlink.PreviousItem = _PreviousItem
            If Not IsNothing(_PreviousItem) Then
                _PreviousItem._NextItem = newlink
            End If
            _PreviousItem = newlink

            Return newlink
        End Function
        ''' <summary>
        ''' Swaps this node with its successor only when strictly later, so equal dates never swap
        ''' and ReSort's loop ends. Four links are repaired: the predecessor now points forward to
        ''' the old next, the old next points back to the predecessor, and this node is re-linked
        ''' after the old next and before the node that follows it.
        ''' </summary>
        Private Function SwitchNext() As Boolean

            If NextItem IsNot Nothing Then
                If Item.Date > NextItem.Item.Date Then
                    If PreviousItem IsNot Nothing Then PreviousItem.NextItem = NextItem
                    NextItem.PreviousItem = PreviousItem

                    PreviousItem = NextItem
                    NextItem = NextItem.NextItem

                    PreviousItem.NextItem = Me
                    If NextItem IsNot Nothing Then NextItem.PreviousItem = Me

                    Return True
                End If
            End If

            Return False

        End Function
        Private Function SwitchPrevious() As Boolean

            ' Mirror of SwitchNext, moving one place earlier only when strictly earlier.
            If PreviousItem IsNot Nothing AndAlso Item.Date < PreviousItem.Item.Date Then
                If NextItem IsNot Nothing Then NextItem.PreviousItem = PreviousItem
                PreviousItem.NextItem = NextItem

                NextItem = PreviousItem
                PreviousItem = PreviousItem.PreviousItem

                NextItem.PreviousItem = Me
                If PreviousItem IsNot Nothing Then PreviousItem.NextItem = Me

                Return True

            End If

            Return False

        End Function
        ''' <summary>
        ''' A date equal to this node's date goes after it.
        ''' </summary>
        Public Function AddSorted(pos As T) As LinkedPosting(Of T)
            If pos.Date < _Item.Date Then
                Return AddSortedBefore(pos)
            Else
                Return AddSortedAfter(pos)
            End If
        End Function
        ''' <summary>
        ''' Walks backward until the previous date is not later than the new one. A new posting that
        ''' equals an earlier date therefore lands after that earlier posting.
        ''' </summary>
        Public Function AddSortedBefore(pos As T) As LinkedPosting(Of T)
            If pos.Date < _Item.Date Then
                If _PreviousItem IsNot Nothing Then
                    If pos.Date >= _PreviousItem.Item.Date Then
                        Return AddBefore(pos)
                    Else
                        Return _PreviousItem.AddSortedBefore(pos)
                    End If
                Else
                    Return AddBefore(pos)
                End If
            Else
                Return AddSortedAfter(pos)
            End If
        End Function
        ''' <summary>
        ''' Walks forward past every equal date before inserting. Example with dates 1, 3, 3, 7 and
        ''' a new 3 added from the 1: it skips both 3s and goes in before the 7, so postings on one
        ''' date keep their insertion order.
        ''' </summary>
        Public Function AddSortedAfter(pos As T) As LinkedPosting(Of T)
            If pos.Date >= _Item.Date Then
                If _NextItem IsNot Nothing Then
                    If pos.Date < _NextItem.Item.Date Then
                        Return AddAfter(pos)
                    Else
                        Return _NextItem.AddSortedAfter(pos)
                    End If
                Else
                    Return AddAfter(pos)
                End If
            Else
                Return AddSortedBefore(pos)
            End If
        End Function
        ''' <summary>
        ''' Counts in both directions from this node, counting itself once, so the result is the
        ''' same from any node.
        ''' </summary>
        Public Function Count() As Integer
            Dim myCount As Integer = 1
            Dim curItem As LinkedPosting(Of T)

            curItem = NextItem
            Do While Not IsNothing(curItem)
                myCount += 1
                curItem = curItem.NextItem
            Loop
            curItem = PreviousItem
            Do While Not IsNothing(curItem)
                myCount += 1
                curItem = curItem.PreviousItem
            Loop
            Return myCount
        End Function

        Public Enum ListDirEnum
            Forward
            Backward
        End Enum
        Public Enum ListStartEnum
            FromHere
            FromFirst
            FromLast
        End Enum
        Public Function GetFirstOfList() As LinkedPosting(Of T)
            If _PreviousItem Is Nothing Then Return Me

            Return _PreviousItem.GetFirstOfList
        End Function
        ''' <summary>
        ''' Returns Nothing when this node is not flagged. Otherwise it walks back while the
        ''' previous node is flagged and returns the first node of the flagged run.
        ''' </summary>
        Public Function GetFirstNeedsRecalc() As LinkedPosting(Of T)
            If Not NeedsRecalc Then Return Nothing
            If _PreviousItem Is Nothing OrElse Not _PreviousItem.NeedsRecalc Then Return Me
            Return _PreviousItem.GetFirstNeedsRecalc

        End Function
        Public Function GetLastOfList() As LinkedPosting(Of T)
            If _NextItem Is Nothing Then Return Me

            Return _NextItem.GetLastOfList
        End Function

        ''' <summary>
        ''' Searches only this node and the nodes before it, so to search the whole list, call it on
        ''' the last node.
        ''' </summary>
        Public Function GetLastBeforeOrOn(BeforeOrOn As Date) As LinkedPosting(Of T)
            If _Item.Date <= BeforeOrOn Then Return Me
            If _PreviousItem Is Nothing Then Return Nothing
            Return _PreviousItem.GetLastBeforeOrOn(BeforeOrOn)
        End Function

        ''' <summary>
        ''' Checks this node first and then walks backward. Both conditions are always evaluated
        ''' because And does not short-circuit.
        ''' </summary>
        Public Function GetLastBeforeWith(PosType As PostingEnums.PostingTypeEnum, DebitGroup As PostingEnums.PostingDebitGroup) As LinkedPosting(Of T)
            If _Item.PostingType = PosType And _Item.DebitGroup = DebitGroup Then Return Me

            If _PreviousItem Is Nothing Then Return Nothing
            Return _PreviousItem.GetLastBeforeWith(PosType, DebitGroup)
        End Function
        ''' <summary>
        ''' Forward counterpart of GetLastBeforeWith: it checks this node first and then walks
        ''' toward the end.
        ''' </summary>
        Public Function GetFirstWith(PosType As PostingEnums.PostingTypeEnum, DebitGroup As PostingEnums.PostingDebitGroup) As LinkedPosting(Of T)
            If _Item.PostingType = PosType And _Item.DebitGroup = DebitGroup Then Return Me

            If _NextItem Is Nothing Then Return Nothing
            Return _NextItem.GetFirstWith(PosType, DebitGroup)
        End Function
        ''' <summary>
        ''' Searches from this node backward, then forward, so an ID anywhere in the list is found.
        ''' When the ID is missing, this node is checked twice.
        ''' </summary>
        Public Function GetPosting(ID As String) As LinkedPosting(Of T)
            Dim myPost As LinkedPosting(Of T)
            myPost = GetPostingBefore(ID)
            If Not IsNothing(myPost) Then Return myPost

            Return GetPostingAfter(ID)
        End Function
        Public Function GetPostingBefore(ID As String) As LinkedPosting(Of T)
            If _Item.ID = ID Then Return Me

            If Not IsNothing(_PreviousItem) Then
                Return _PreviousItem.GetPostingBefore(ID)
            End If
            Return Nothing
        End Function
        Public Function GetPostingAfter(ID As String) As LinkedPosting(Of T)
            If _Item.ID = ID Then Return Me

            If Not IsNothing(_NextItem) Then
                Return _NextItem.GetPostingAfter(ID)
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Starts at the first node. Dictionary.Add throws if two postings share an ID.
        ''' </summary>
        Public Function ToDictionary() As Dictionary(Of String, T)

            Dim part As LinkedPosting(Of T) = GetFirstOfList()

            Dim myDict = New Dictionary(Of String, T)
            Do While part IsNot Nothing
                myDict.Add(part.Item.ID, part.Item)
                part = part.NextItem
            Loop
            Return myDict
        End Function

        ''' <summary>
        ''' The start node and the direction are chosen independently, e.g. FromFirst with Backward
        ''' yields only the first posting, and FromHere with Forward yields this node and the ones
        ''' after it. Any direction other than Forward walks backward.
        ''' </summary>
        Public Function ToList(ByVal From As ListStartEnum, ByVal Direction As ListDirEnum) As List(Of T)
            Dim lkdPart As LinkedPosting(Of T)

            Select Case From
                Case ListStartEnum.FromFirst
                    lkdPart = GetFirstOfList()
                Case ListStartEnum.FromLast
                    lkdPart = GetLastOfList()
                Case Else
                    lkdPart = Me
            End Select
            Dim retList As New List(Of T)
            Select Case Direction
                Case ListDirEnum.Forward
                    Do While lkdPart IsNot Nothing
                        retList.Add(lkdPart.Item)
                        lkdPart = lkdPart.NextItem
                    Loop
                Case Else
                    Do While lkdPart IsNot Nothing
                        retList.Add(lkdPart.Item)
                        lkdPart = lkdPart.PreviousItem
                    Loop
            End Select
            Return retList
        End Function

        Private Sub _Item_AmountChanged(ByVal sender As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Decimal))
            ' Unchanged values are ignored, so no flags are set and no event is raised.
            If e.NewValue = e.OldValue Then Exit Sub

            ' Amount does not affect order, so no re-sort is done, but this node and all later
            ' ones are flagged.
            Me.SetNeedsRecalc()
            Dim myLinkedPostingEventArgs As New LinkedPostingEventArgs
            myLinkedPostingEventArgs.LinkedPosting = Me
            myLinkedPostingEventArgs.ValueChanged = PostingDataChangedEnum.Amount
            RaiseEvent Resorted(Me, myLinkedPostingEventArgs)
        End Sub

        Private Sub _Item_DateChanged(ByVal sender As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Date))
            ' Same-date notifications are ignored.
            If e.OldValue = e.NewValue Then Exit Sub

            ' The node is moved before the event is raised, so handlers see its new position.
            Me.ReSort()
            Dim myLinkedPostingEventArgs As New LinkedPostingEventArgs
            myLinkedPostingEventArgs.LinkedPosting = Me
            myLinkedPostingEventArgs.ValueChanged = PostingDataChangedEnum.Date
            RaiseEvent Resorted(Me, myLinkedPostingEventArgs)
        End Sub

    End Class

End Namespace
