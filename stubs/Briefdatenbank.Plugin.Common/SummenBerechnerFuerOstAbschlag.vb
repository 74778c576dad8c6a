' Stand-in for the host program's plug-in library: the total of the fee schedule's items with the optional reduction.

''' <summary>
''' Ergebnis is AusgangsBetrag less a tenth of it, rounded to cents, while the reduction
''' (Ostabschlag) is on. Geaendert is raised on each change of either input.
''' </summary>
Public Class SummenBerechnerFuerOstAbschlag
    Private m_AusgangsBetrag As Decimal
    Private m_OstAbschlag_verwenden As Boolean

    Public Event Geaendert()

    Public Sub New(ByVal OstAbschlag_verwenden As Boolean)
        m_OstAbschlag_verwenden = OstAbschlag_verwenden
    End Sub

    Public Property AusgangsBetrag() As Decimal
        Get
            Return m_AusgangsBetrag
        End Get
        Set(ByVal value As Decimal)
            m_AusgangsBetrag = value
            RaiseEvent Geaendert()
        End Set
    End Property

    Public Property OstAbschlag_verwenden() As Boolean
        Get
            Return m_OstAbschlag_verwenden
        End Get
        Set(ByVal value As Boolean)
            m_OstAbschlag_verwenden = value
            RaiseEvent Geaendert()
        End Set
    End Property

    ''' <summary>A tenth of AusgangsBetrag rounded to cents while the reduction is on, else 0.</summary>
    Public ReadOnly Property OstAbschlag() As Decimal
        Get
            Return If(m_OstAbschlag_verwenden, Math.Round(m_AusgangsBetrag / 10, 2), 0D)
        End Get
    End Property

    Public ReadOnly Property Ergebnis() As Decimal
        Get
            Return m_AusgangsBetrag - OstAbschlag
        End Get
    End Property
End Class

''' <summary>The earliest and the latest of the dates checked.</summary>
Public Class MinMaxDatumChecker
    Public MinDatum As Date = Date.MaxValue
    Public MaxDatum As Date = Date.MinValue

    Public Sub CheckDate(ByVal Datum As Date)
        If Datum < MinDatum Then MinDatum = Datum
        If Datum > MaxDatum Then MaxDatum = Datum
    End Sub
End Class
