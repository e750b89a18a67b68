<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Zugriff auf die privaten Teile von frmHaupt, ein Ersatz-Teileprogramm und das Schließen von Meldungen.
''' Die Tests beginnen hinter der Lizenzprüfung, so wie frmHaupt_Load nach einer gültigen Lizenz weitermacht.
''' </summary>
Module Hilfen
    Private Const Zugriff As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    ''' <summary>
    ''' Ein leerer Einstellungsordner je Test statt des gemeinsamen Dokumentenordners, und Zahlen mit Punkt.
    ''' </summary>
    Sub Vorbereiten()
        FolderAllUserSettings = IO.Path.Combine(IO.Path.GetTempPath(), "3DCSKonverterTests", IO.Path.GetRandomFileName()) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(FolderAllUserSettings)
        APPPath = AppDomain.CurrentDomain.BaseDirectory
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
    End Sub

    Function Feld(Objekt As Object, Name As String) As Object
        Return Objekt.GetType().GetField(Name, Zugriff).GetValue(Objekt)
    End Function

    Sub SetzeFeld(Objekt As Object, Name As String, Wert As Object)
        Objekt.GetType().GetField(Name, Zugriff).SetValue(Objekt, Wert)
    End Sub

    ''' <summary>
    ''' Titel der Meldung, die der letzte Aufruf über Rufe zeigte, sonst Nothing.
    ''' </summary>
    Public LetzteMeldung As String

    ''' <summary>
    ''' Ruft eine private Methode auf; eine Meldung, die sie zeigt, wird geschlossen und in LetzteMeldung gemerkt.
    ''' </summary>
    Function Rufe(Objekt As Object, Name As String, ParamArray Argumente() As Object) As Object
        Dim Ergebnis As Object = Nothing
        LetzteMeldung = MitMeldung(Sub() Ergebnis = Objekt.GetType().GetMethod(Name, Zugriff).Invoke(Objekt, Argumente))
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Ein konstruiertes Element mit gemessenen und theoretischen X Y Z I J K.
    ''' </summary>
    Function Konstruiert(RefID As String, Gemessen() As Double, Theoretisch() As Double) As PCDLRN.Command
        Dim Befehl As New PCDLRN.Command("F_" & RefID, ConstructedFeature:=True)
        Befehl.SetText(PCDLRN.ENUM_FIELD_TYPES.REF_ID, RefID)
        For i = 0 To 5
            Befehl.SetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_X + i, Gemessen(i).ToString())
            Befehl.SetText(PCDLRN.ENUM_FIELD_TYPES.THEO_X + i, Theoretisch(i).ToString())
        Next
        Return Befehl
    End Function

    Function Ausrichtung(ID As String) As PCDLRN.Command
        Return New PCDLRN.Command(ID, Alignment:=True)
    End Function

    ''' <summary>
    ''' Ein Teileprogramm mit einem "3DCS"-Block, der P1 und P2 enthält; alles andere gehört nicht dazu.
    ''' </summary>
    Function Teileprogramm() As PCDLRN.PartProgram
        Dim Teil As New PCDLRN.PartProgram With {.Units = PCDLRN.UNITTYPE.MM, .Name = "Teil1.PRG"}
        For Each Befehl In {Ausrichtung("3DCS"), Konstruiert("ALT", {9, 9, 9, 0, 0, 1}, {0, 0, 0, 0, 0, 1}), Ausrichtung("A1"),
                            Konstruiert("VOR", {8, 8, 8, 0, 0, 1}, {0, 0, 0, 0, 0, 1}), Ausrichtung("3DCS"),
                            Konstruiert("P1", {10.012, 20, 29.95, 0, 0, 1}, {10, 20.5, 30, 0, 0, 1}),
                            New PCDLRN.Command("GEMESSEN"), Ausrichtung(""),
                            Konstruiert("P2", {-5, 1.25, 0, 1, 0, 0}, {-5.1, 1, 0.002, 1, 0, 0}),
                            Ausrichtung("A2"), Konstruiert("NACH", {7, 7, 7, 0, 0, 1}, {0, 0, 0, 0, 0, 1})}
            Teil.Commands.Add(Befehl)
        Next
        Return Teil
    End Function

    ''' <summary>
    ''' Führt die Aktion aus und schließt dabei das modale Fenster (eine Meldung); gibt dessen Titel zurück.
    ''' </summary>
    Function MitMeldung(Aktion As Action) As String
        Dim Titel As String = Nothing
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fenster As Form In Application.OpenForms
                                     If Fenster.Modal Then
                                         Titel = Fenster.Text
                                         Fenster.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        Try
            Aktion()
        Finally
            Uhr.Stop()
            Uhr.Dispose()
        End Try
        Return Titel
    End Function
End Module
