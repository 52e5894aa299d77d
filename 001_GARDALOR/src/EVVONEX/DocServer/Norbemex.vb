Namespace EVVONEX.DocServer

  ''' <summary>
  ''' Holds the repeat schedule of a recurring booking. SetNextCycle advances NextDate, and the
  ''' setters store whatever value they are given without checking it.
  ''' </summary>
  Public Class Repitition

    Public Event CycleChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of DateInterval))
    Public Event CycleUnitsChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
    Public Event FirstChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
    Public Event LastChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
    Public Event ActiveChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Boolean))
    Private _IsActive As Boolean
    Private _Cycle As DateInterval
    Private _CycleUnits As Integer
    Private _NextDate As Date
    Private _LastDate As Date?

    Public Sub New()
      Cycle = DateInterval.Month
      CycleUnits = 1
      Active = True
      ' Today has no time part, so NextDate starts at midnight.
      NextDate = Today
    End Sub

    ' _IsActive is False when CycleUnits is 0. False is also possible when
    ' the double entry was created from a next cycle
    Public Property Active As Boolean
      Get
        Return _IsActive
      End Get
      Set(value As Boolean)
        _IsActive = value
      End Set
    End Property
    Public Property Cycle As DateInterval
      Get
        Return _Cycle
      End Get
      Set(value As DateInterval)
        If value <> _Cycle Then
          Dim e As New PostingEventArgs.PostingChangedEventArgs(Of DateInterval)
          e.OldValue = _Cycle
          e.NewValue = value
          e.Cancelled = False
          ' The field is assigned before the event is raised, so handlers that read Cycle already
          ' see the new value.
          _Cycle = value
          RaiseEvent CycleChanged(Me, e)
        End If
      End Set
    End Property
    Public Property CycleUnits As Integer
      Get
        Return _CycleUnits
      End Get
      Set(value As Integer)
        _CycleUnits = value
      End Set
    End Property
    ' Date of the next posting
    ' This is, more complicated, also the first date for the case when a posting 
    ' is made earlier than this date. But most likely we will live with this.
    ' To avoid this difficulty I should store another date property for the first date.
    Public Property NextDate As Date
      Get
        Return _NextDate
      End Get
      Set(value As Date)
        _NextDate = value
      End Set
    End Property
    ' Date of the last posting
    Public Property LastDate As Date?
      Get
        Return _LastDate
      End Get
      Set(value As Date?)
        _LastDate = value
      End Set
    End Property

    ''' <summary>
    ''' Advances NextDate by one cycle. With CycleUnits 0 the schedule is switched off and DateAdd
    ''' leaves the date where it is. A negative count moves it backwards. LastDate is never changed
    ''' here.
    ''' </summary>
    Public Sub SetNextCycle()
      If _CycleUnits = 0 Then
        Me.Active = False
      End If
      ' Calculating the next date has to take IsEndOfMonth into account.
      ' IsEndOfMonth is true, when the cycle is a month, a quarter or a year and when the position is
      ' at the last of the month. In that case the next term is considered
      ' be at the end of the month and adjusted to the end of the month.
      Dim IsEndOfMonth As Boolean = False
      ' This test must run on the current date, before it is advanced below. Only Month, Quarter
      ' and Year get the end-of-month rule; Day and Week steps are taken as they are.
      If _Cycle = DateInterval.Month Or _
         _Cycle = DateInterval.Quarter Or _
         _Cycle = DateInterval.Year Then
        If FA367.Toolbox.Tools.IsEndOfMonth(NextDate) Then
          IsEndOfMonth = True
        End If
      End If
      ' DateAdd clamps to the last valid day, so 31 Jan plus one month gives 28 Feb (29 in a leap
      ' year). It throws if the result falls outside the Date range.
      NextDate = DateAdd(_Cycle, _CycleUnits, _NextDate)
      ' This restores month ends that DateAdd lost. Starting from 28 Feb, which is a month end,
      ' DateAdd yields 28 Mar, and that is moved to 31 Mar. Without the flag the day would stay at
      ' 28 from then on.
      If IsEndOfMonth And Not FA367.Toolbox.Tools.IsEndOfMonth(NextDate) Then
        NextDate = FA367.Toolbox.Tools.EndOfMonth(NextDate)
      End If
    End Sub

  End Class

  ''' <summary>
  ''' Container for the shared enum and interfaces. It has no members of its own.
  ''' </summary>
  Public Class Interfaces
    Public Enum EditMode
      None
      [New]
      Edit
      View
    End Enum
    ' interface for handle identified objects 
    Public Interface IIdentified
      Property ID As String
    End Interface
    ' Interface with an amount
    Interface IInterestedDebit
      Inherits IInterestedValue
      Property Amount As Decimal
    End Interface
    ' Interface for objects with an interest property
    Public Interface IInterestedValue

      Property InterestRateValue As Decimal
      Property InterestType As InterestValue.InterestModeEnum
    End Interface
    ' Iterator Pattern
    Public Interface IIterator
      Function hasNext() As Boolean
      Function getNext() As Interfaces.IIteratorItem
      Function getFirst() As Interfaces.IIteratorItem
      Function getByID(ByVal Key As Interfaces.IIteratorKeyAdapter) As Interfaces.IIteratorItem
      Sub remove()
      Sub removeAll()
    End Interface
    Public Interface IIteratorKeyAdapter
      Sub setParamValue(ByVal value As String)
      Function getSearchValue() As String
    End Interface
    Public Interface IIteratorItem
      ReadOnly Property ID As String
      ReadOnly Property Item As Object
    End Interface
    Public Interface IAccountIterator
      Function hasNext() As Boolean
      Function getFirst() As Account
      Function getNext() As Account
      Function getElementByID(ByVal id As String) As Account
      Sub Remove()
    End Interface
    ' Interface for processing accounts contained in references.
    Public Interface IAccountProcess
      Sub Proceed(ByVal pos As JournalPosting, ByVal References As ReferenceCluster, ByVal AccountManager As AccountManager, ByVal RestAmount As AccountPostingAmounts)
    End Interface
    Public Interface IReference

      Function getAccountKey() As AccountKey
      Property Account As Account
      Property Amount As Decimal

    End Interface
    Public Interface IReferenceCluster
      Sub AddReferenceGroup(doc367 As Document, group As AccountGroup.AccountGroupEnum)
      Sub AddReferenceGroup(ByVal RefGroup As ReferenceGroup)
      ReadOnly Property Count As Integer
      Function ReferenceGroupDisplay() As String
      Function GetReferenceGroups() As ReferenceGroup()
    End Interface
    Public Interface IPosting
      Inherits IIdentified, IInterestedDebit

      Property DebitGroup() As PostingEnums.PostingDebitGroup
      Property PostingType() As PostingEnums.PostingTypeEnum
      ' delegate to inform, that the debit amount has changed
      Delegate Sub AmountChangedEventHandler(ByVal sender As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Decimal))
      Event AmountChanged As AmountChangedEventHandler
      Property Text As String
      ReadOnly Property TextOriginal As String
      ReadOnly Property PostingBaseType() As PostingEnums.PostingBaseTypeEnum

    End Interface
    Public Interface IDatedPosting
      Inherits IPosting
      Property [Date] As DateTime
      Property DateOriginal As DateTime
      Delegate Sub DateChangedEventHandler(ByVal sender As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of DateTime))
      Event DateChanged As DateChangedEventHandler
      Property IsTemporary As Boolean

      Function GetReferenceCluster() As ReferenceCluster

      Function RemovePostReferencesTo(debitPost As JournalPosting) As Integer

      Property ReminderDate As Date?

    End Interface
    Public Interface IJournal
      Sub Add(ByVal posting As IDatedPosting)
    End Interface
    ''' <summary>
    ''' Cycle here is a TimeSpan, while Repitition.Cycle is a DateInterval, so month and quarter
    ''' steps of a Repitition cannot be carried over directly.
    ''' </summary>
    Public Interface IRegularPosting
      Event CycleChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of TimeSpan))
      Event CycleUnitsChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
      Event FirstChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
      Event LastChanged(ByVal Repitition As Object, ByVal e As PostingEventArgs.PostingChangedEventArgs(Of Integer))
      Property Cycle As TimeSpan
      Property CycleUnits As Integer
      Property FirstDate As Date
      Property LastDate As Date
      Property FirstAmount As Decimal
      Property LastAmount As Decimal
    End Interface
    ''' <summary>
    ''' This is Friend, so it is visible only inside this assembly. It is not
    ''' System.Runtime.Serialization.ISerializable, although it has the same name.
    ''' </summary>
    Friend Interface ISerializable
      Function getXmlElementName() As String
      Sub XmlWriteElement(ByVal xmlTextWriter As System.Xml.XmlTextWriter)
    End Interface

  End Class
End Namespace
