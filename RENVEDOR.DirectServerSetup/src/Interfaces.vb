''' <summary>
''' A keyed collection whose values can be disposed with it.
''' </summary>
Friend Interface IKeyedStore(Of TKey, TValue)
    Inherits IEnumerable(Of KeyValuePair(Of TKey, TValue))
    ReadOnly Property Count() As Integer
    Default ReadOnly Property Item(ByVal key As TKey) As TValue
    ReadOnly Property Keys() As IEnumerable(Of TKey)
    ReadOnly Property Values() As IEnumerable(Of TValue)
    Sub Add(ByVal key As TKey, ByVal value As TValue)
    Sub ClearAndDispose()
    Function Clone() As Object
    Sub CopyKeysTo(ByVal target() As TKey, ByVal index As Integer)
End Interface

''' <summary>
''' A collection that can be emptied, disposing its items when it owns them.
''' </summary>
Friend Interface IReusableCollection
    Sub ClearAndDispose()
End Interface

''' <summary>
''' The wizard as its pages see it.
''' </summary>
Friend Interface IWizardHost
    ''' <summary>
    ''' The wizard's string settings.
    ''' </summary>
    Function Values() As DisposingDictionary(Of String, String)
    ''' <summary>
    ''' Enables Next as the current page allows.
    ''' </summary>
    Sub UpdateButtons()
End Interface

''' <summary>
''' The progress dialog as its worker sees it.
''' </summary>
Friend Interface IProgressReporter
    ''' <summary>
    ''' Ends the work with its result and closes the dialog.
    ''' </summary>
    Sub Finish(ByVal result As SetupTypes.WorkResult)
End Interface

Friend Interface IBinaryFile
End Interface
