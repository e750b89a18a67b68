' Stand-in for the automation interface of the measuring program (Hexagon.Metrology.PCDLRN.Interop).
' The host program is not rebuilt: these plain classes hold what whoever fills them (a test or a try)
' puts in, and answer the calls that src/ makes.
Namespace Hexagon.Metrology.PCDLRN.Interop.PCDLRN

    Public Enum UNITTYPE
        MM
        INCH
    End Enum

    Public Enum ENUM_FIELD_TYPES
        ID
        REF_ID
        MEAS_X
        MEAS_Y
        MEAS_Z
        MEAS_I
        MEAS_J
        MEAS_K
        THEO_X
        THEO_Y
        THEO_Z
        THEO_I
        THEO_J
        THEO_K
    End Enum

    Public Class Application
        Public Property ActivePartProgram As PartProgram
    End Class

    Public Class PartProgram
        Public Property Units As UNITTYPE
        Public Property FullName As String
        Public Property Name As String
        Public Property Commands As New Commands()
    End Class

    ''' <summary>
    ''' The commands of a part program, counted from 1.
    ''' </summary>
    Public Class Commands
        Private ReadOnly Befehle As New List(Of Command)

        Public Sub Add(Befehl As Command)
            Befehle.Add(Befehl)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Befehle.Count
            End Get
        End Property

        Public Function Item(Index As Integer) As Command
            Return Befehle(Index - 1)
        End Function

        ''' <summary>
        ''' Nothing here inserts commands, so the insertion point is not kept.
        ''' </summary>
        Public Sub InsertionPointAfter(Befehl As Command)
        End Sub
    End Class

    ''' <summary>
    ''' One command: an alignment, a constructed feature or any other command, with its field texts.
    ''' </summary>
    Public Class Command
        Private ReadOnly Alignment As Boolean
        Private ReadOnly ConstructedFeature As Boolean
        Private ReadOnly Texte As New Dictionary(Of ENUM_FIELD_TYPES, String)

        Public Sub New(ID As String, Optional Alignment As Boolean = False, Optional ConstructedFeature As Boolean = False)
            Me.Alignment = Alignment
            Me.ConstructedFeature = ConstructedFeature
            Texte(ENUM_FIELD_TYPES.ID) = ID
        End Sub

        Public ReadOnly Property ID As String
            Get
                Return Texte(ENUM_FIELD_TYPES.ID)
            End Get
        End Property

        Public Function IsAlignment() As Boolean
            Return Alignment
        End Function

        Public Function IsConstructedFeature() As Boolean
            Return ConstructedFeature
        End Function

        Public Sub SetText(Feld As ENUM_FIELD_TYPES, Text As String)
            Texte(Feld) = Text
        End Sub

        ''' <summary>
        ''' The text of a field; a field that was never set is empty. Every field here has one value, so
        ''' the index is not used.
        ''' </summary>
        Public Function GetText(Feld As ENUM_FIELD_TYPES, Index As Integer) As String
            Dim Text As String = ""
            Texte.TryGetValue(Feld, Text)
            Return Text
        End Function
    End Class

    Public Class Probes
    End Class

    Public Class probe
    End Class

    Public Class Tips
    End Class

    Public Class Tip
    End Class

End Namespace
