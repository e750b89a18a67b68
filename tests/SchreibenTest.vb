''' <summary>
''' Checks how WerteSchreiben writes the .dev file after ReadPcdCommands has filled the deviations.
''' Each test works in its own empty settings folder, so no file exists unless the test writes one.
''' The file starts with a "30" unit line and a separator. Each block opens with "10" and its FID,
''' and new blocks also get "11", "12" (theoretical X Y Z), "13" (theoretical I J K) and a "20" line
''' with a counter and the deviations. An existing block only gains one further "20" line.
''' </summary>
Public Class SchreibenTest
    Private Const Trenner As String = " " & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|"
    Private ReadOnly Form As New frmHaupt()
    Private ReadOnly Pfad As String

    ''' <summary>
    ''' Wie frmHaupt_Load hinter der Lizenz: Teileprogramm, Pfad ohne ".dev", Einheit, und die Zeilen einer
    ''' vorhandenen Datei in FileList.
    ''' </summary>
    Public Sub New()
        Vorbereiten()
        ' Path is given without ".dev"; the tests read the written file at Pfad & ".dev".
        Pfad = FolderAllUserSettings & "Teil1"
        SetzeFeld(Form, "PCD_Part", Teileprogramm())
        SetzeFeld(Form, "Path", Pfad)
        ' "MM" is what appears in the file's "30" header line.
        SetzeFeld(Form, "Einheit", "MM")
    End Sub

    Private Function Schreiben() As String()
        ' FileList must hold the current file lines before WerteSchreiben runs, or an empty list
        ' when there is no file, as frmHaupt_Load leaves it.
        SetzeFeld(Form, "FileList", If(IO.File.Exists(Pfad & ".dev"), IO.File.ReadAllLines(Pfad & ".dev").ToList(), New List(Of String)))
        ' ReadPcdCommands has to run first, because WerteSchreiben writes the MyMMs values it
        ' fills.
        Rufe(Form, "ReadPcdCommands")
        Rufe(Form, "WerteSchreiben")
        Assert.Null(LetzteMeldung)
        Return IO.File.ReadAllLines(Pfad & ".dev")
    End Function

    <Fact>
    Public Sub WerteSchreiben_legt_eine_neue_Datei_an()
        ' Numbers have five decimals with a point because Vorbereiten sets the invariant culture.
        ' P1's "20" line is counter 1 with 0.012, −0.5, −0.05, the same as in LesenTest.
        Assert.Equal({"30" & vbTab & "MM", Trenner,
                      "10" & vbTab & "P1", "11" & vbTab & "0" & vbTab & "1" & vbTab & "- 1",
                      "12" & vbTab & "0" & vbTab & "10.00000" & vbTab & "20.50000" & vbTab & "30.00000",
                      "13" & vbTab & "0" & vbTab & "0.00000" & vbTab & "0.00000" & vbTab & "1.00000",
                      "20" & vbTab & "1" & vbTab & "0.01200" & vbTab & "-0.50000" & vbTab & "-0.05000", Trenner,
                      "10" & vbTab & "P2", "11" & vbTab & "0" & vbTab & "1" & vbTab & "- 1",
                      "12" & vbTab & "0" & vbTab & "-5.10000" & vbTab & "1.00000" & vbTab & "0.00200",
                      "13" & vbTab & "0" & vbTab & "1.00000" & vbTab & "0.00000" & vbTab & "0.00000",
                      "20" & vbTab & "1" & vbTab & "0.10000" & vbTab & "0.25000" & vbTab & "-0.00200", Trenner}, Schreiben())
    End Sub

    ''' <summary>
    ''' Die Blöcke stehen in anderer Reihenfolge als im Teileprogramm, und ENTFERNT ist nicht mehr darin:
    ''' jeder Block bekommt die Werte seiner FID, ENTFERNT bleibt wie er ist.
    ''' </summary>
    <Fact>
    Public Sub WerteSchreiben_haengt_an_jeden_Block_eine_Zeile_mit_dem_naechsten_Zaehler()
        Dim Alt As New List(Of String) From {"30" & vbTab & "MM", Trenner,
            "10" & vbTab & "P2", "11" & vbTab & "0" & vbTab & "1" & vbTab & "- 1",
            "20" & vbTab & "1" & vbTab & "0.05000" & vbTab & "0.00000" & vbTab & "0.00000", Trenner,
            "10" & vbTab & "ENTFERNT", "20" & vbTab & "1" & vbTab & "0.07000" & vbTab & "0.00000" & vbTab & "0.00000", Trenner,
            "10" & vbTab & "P1", "11" & vbTab & "0" & vbTab & "1" & vbTab & "- 1",
            "20" & vbTab & "1" & vbTab & "0.01000" & vbTab & "0.00000" & vbTab & "0.00000",
            "20" & vbTab & "2" & vbTab & "0.02000" & vbTab & "0.00000" & vbTab & "0.00000",
            "20" & vbTab & "3" & vbTab & "0.03000" & vbTab & "0.00000" & vbTab & "0.00000", Trenner}
        IO.File.WriteAllLines(Pfad & ".dev", Alt)
        Dim Erwartet As New List(Of String)(Alt)
        ' P1's last counter is 3, so its new line gets 4 and goes before P1's separator at index
        ' 14. It is inserted before P2's line at index 5, so index 5 still points at P2's
        ' separator. P2's counter goes from 1 to 2.
        Erwartet.Insert(14, "20" & vbTab & "4" & vbTab & "0.01200" & vbTab & "-0.50000" & vbTab & "-0.05000")
        Erwartet.Insert(5, "20" & vbTab & "2" & vbTab & "0.10000" & vbTab & "0.25000" & vbTab & "-0.00200")

        Assert.Equal(Erwartet, Schreiben())
    End Sub

    <Fact>
    Public Sub Zaehler_beginnen_bei_1_ohne_lesbaren_Zaehler_oder_bekannte_FID()
        IO.File.WriteAllLines(Pfad & ".dev", {"30" & vbTab & "MM", Trenner, "10" & vbTab & "P1", "20" & vbTab & "x" & vbTab & "0.1", Trenner})
        ' The counter "x" cannot be read, so the test expects an empty list and a shown message.
        Dim Zaehler = CType(Rufe(Form, "GetCounterPar", Pfad & ".dev"), List(Of frmHaupt.ZaehlerParameter))
        Assert.Empty(Zaehler)
        Assert.NotNull(LetzteMeldung)

        Zaehler.Add(New frmHaupt.ZaehlerParameter With {.FID = "P1", .LastCounter = 3})
        ' An FID that is not in the list starts at 1, even though P1 already has 3.
        Assert.Equal(1, Rufe(Form, "MyCounter", Zaehler, "P9"))
    End Sub
End Class
