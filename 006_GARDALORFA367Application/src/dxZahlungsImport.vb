Partial Public Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The setter only swaps the stored definition. It neither reloads the controls nor calls
    ''' Analyze, so a definition set here is not shown until initialize is called.
    ''' </summary>
    Public Property ImportDefinition As ImportPaymentDefinition
        Get
            Return _importDefinition
        End Get
        Set(value As ImportPaymentDefinition)
            _importDefinition = value
        End Set
    End Property

    ''' <summary>
    ''' Passing Nothing still replaces the stored definition, but the controls keep whatever they
    ''' showed before and Analyze is not run.
    ''' </summary>
    Public Sub initialize(importDefintion As ImportPaymentDefinition)
        _importDefinition = importDefintion

        ' With no definition there are no values to load, so both steps below are skipped
        ' together.
        If Not _importDefinition Is Nothing Then
            LoadValues()
            ' Analyze only runs after LoadValues has finished, and never runs on its own from this
            ' method.
            Analyze("Analyze")
        End If
    End Sub

    ''' <summary>
    ''' Writes the column mapping of the loaded definition to the log; caller names the loading step.
    ''' </summary>
    Private Sub Analyze(caller As String)
        If _importDefinition Is Nothing Then Return
        With _importDefinition
            LogTools.LogMessage($"dxZahlungsImport.Analyze({caller}): {.Name}: Datum={.ColumnDatum}, Betrag={.ColumnBetrag}, Auftraggeber={.ColumnAuftraggeber}, Verwendungszweck={.ColumnVerwendungszweck}, IBAN={.ColumnIBAN}", "", GlobalConfig.LogLevelEnum.Debug)
        End With
    End Sub

End Class
