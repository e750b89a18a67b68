Imports System.IO

Public Class frmHaupt
    Dim PCD_App As PCDLRN.Application
    Dim PCD_Cmds As PCDLRN.Commands
    Dim PCD_Part As PCDLRN.PartProgram
    Dim PCD_Cmd As PCDLRN.Command

    ''' <summary>
    ''' Filled by ReadPcdCommands in command order. WerteSchreiben looks up each .dev block's FID in
    ''' it.
    ''' </summary>
    Dim MyMMs As List(Of MMParameter)

    ''' <summary>
    ''' X to K are measured values, TX to TK theoretical ones, and ABW_X to ABW_Z measured minus
    ''' theoretical.
    ''' </summary>
    Public Structure MMParameter 'Struktur für das Auflisten der ursprünglichen Parameter eines Tasters
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
        Dim I As Double
        Dim J As Double
        Dim K As Double
        Dim TX As Double
        Dim TY As Double
        Dim TZ As Double
        Dim TI As Double
        Dim TJ As Double
        Dim TK As Double
        Dim ABW_X As Double
        Dim ABW_Y As Double
        Dim ABW_Z As Double
        Dim ConstRefID As String
    End Structure

    'Um entstehende Structure-Arrays um weitere Informationen zu erweitern, habe ich mich entschieden
    '2 verschiedene Typen von Strucrures anzulegen. Einerseits die des Zählers, der die einzige weitere Information
    'mitbringt, andererseits um die gesammelten Informationen aus der *.dev Datei zu hinterlegen 
    '(Aktuell FID, Zählerst. und X, Y, Z, I, J, K der Daten, welche übernommen werden sollen.
    Public Structure ZaehlerParameter
        Dim FID As String
        Dim LastCounter As Integer
    End Structure

    ''' <summary>
    ''' Reads the .dev file and returns one entry per "20" block: the FID from the last "10" line
    ''' before it and the counter from the last line of the block. Example: "10 P1", "20 1 …", "20 2
    ''' …", then a line starting with a space gives FID P1 with LastCounter 2. A missing file or any
    ''' read error gives an empty list, so every FID then starts at counter 1.
    ''' </summary>
    Private Function GetCounterPar(ByVal File As String) As List(Of ZaehlerParameter)
        Try
            Dim CounterList = New List(Of ZaehlerParameter) 'Neue Liste um die aktuellen Zählerparameter aufzuzeigen
            Dim CounterPar = New ZaehlerParameter 'Neue Struktur für FID und Zählerbedinung
            CounterPar = Nothing
            Dim ZeileEinlesen As String

            If System.IO.File.Exists(File) Then 'Nachschauen ob die als Übergabeparameter einzulesende Datei existiert
                ' File number 1 is shared by every method in this form, so each open must be
                ' closed before another method opens number 1.
                FileOpen(1, File, OpenMode.Input) 'Datei öffnen
                Do While EOF(1) = False 'Einlesen der Datei bis zum Ende

                    ZeileEinlesen = LineInput(1) 'Zeile einlesen
                    If Strings.Left(ZeileEinlesen, 2) = "10" Then 'FID gefunden?
                        CounterPar.FID = Split(ZeileEinlesen, vbTab)(1) 'FID Eigenschaft füllen
                    End If

                    If Strings.Left(ZeileEinlesen, 2) = "20" Then 'Zählerbedingung gefunden?
                        ' The block ends at the first line that starts with a space, which is the
                        ' separator row written after every "20" line. That separator is consumed
                        ' here, so the outer loop goes on with the next block.
                        Do Until Strings.Left(ZeileEinlesen, 1) = " " 'Suchen nach letzter Zeile des MM (erkennbar an der folge 21, 22,203 ... ohne FID bzw. Zählerinfo, daher auch bei Zeilenbeginn ein Leerzeichen
                            ' A second field that is not an integer throws, and the catch then
                            ' discards every entry read so far.
                            CounterPar.LastCounter = CInt((Split(ZeileEinlesen, vbTab)(1))) 'Sukzessives überschreiben mit immer dem höchsten Wert (letzte Vorkommen) vom Zähler der FID
                            ZeileEinlesen = LineInput(1)
                        Loop
                        ' ZaehlerParameter is a structure, so Add stores a copy. CounterPar keeps
                        ' its FID for the next block unless a new "10" line comes first.
                        CounterList.Add(CounterPar) 'Neues Mitglied dem Counterlist hinzufügen
                    End If
                Loop
                FileClose(1) 'Abschluss der Datei
                Return CounterList
            Else
                ' An empty list makes MyCounter return 1 for every FID.
                Return New List(Of ZaehlerParameter) 'Leere Struktur zurückgeben, wenn FIDs neu hinzugefügt werden; Zähler bei 1 beginnen lassen
            End If
        Catch ex As Exception
            ' Closes number 1 so that later FileOpen(1, …) calls do not fail on a handle left
            ' open.
            FileClose(1)
            Call WriteErrorMessage(ex)
        End Try
        Return New List(Of ZaehlerParameter)
    End Function
    Public Argumente As String
    Public SilentMode As Boolean

    Private Sub frmHaupt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This local hides the public SilentMode field. Only the local decides further down
        ' whether the timer closes the form.
        Dim SilentMode As Boolean 'SilentMode mit a 
        Try
            Add_Handler()

            APPPath = Application.StartupPath & "\"

            'Rechte des aktuellen Users im Verzeichnis FileAllUserSettings checken
            Dim UserAccessRights As New  _
                Engine.UserAccessRights("")
            Dim AllUserFolderRights As New  _
                Engine.UserAccessRights(FolderAllUserSettings)
            If Not System.IO.Directory.Exists(FolderAllUserSettings) Then
                ' Without the right to create the settings folder, the program ends before
                ' anything else is read.
                If AllUserFolderRights.DirectoryPermissionsExist(FolderAllUserSettings, FolderAllUserSettings, "MkDir") Then
                    MkDir(FolderAllUserSettings)
                Else
                    End
                End If
            End If


            ' Reloaded before SpracheLaden so the saved language is the one applied.
            My.Settings.Reload()
            Call SpracheLaden()


            'Form-Titel setzen
            Me.Text = My.Application.Info.AssemblyName & " " & My.Application.Info.Version.ToString

            'Rechte des aktuellen Users in der Registry checken
            Dim RegistryPermissionsExist As Boolean
            ' If write access to this registry key is missing, the program ends.
            RegistryPermissionsExist = UserAccessRights.WritePermissionsForRegistryExist(FolderAllUserSettings, "HKEY_CLASSES_ROOT\PCDLRN.Application\")
            If RegistryPermissionsExist = False Then
                End
            End If

            'ab hier über referenz laden
            If LicenseExists() Then


                ' PCD_App is only filled by LicenseExists, so this line must stay after that call.
                PCD_Part = PCD_App.ActivePartProgram

                'Falls kein Part geladen ist, muss es aus dem Code heraus funktionieren
                If Not IsNothing(PCD_Part) Then

                    'Einheit des Parts speichern
                    Dim PCDEinheitMM As Boolean
                    ' Every unit other than INCH is written as "MM".
                    PCDEinheitMM = (PCD_Part.Units <> PCDLRN.UNITTYPE.INCH)
                    Einheit = Nothing
                    Select Case PCDEinheitMM
                        Case True     'wenn Einheit = mm
                            Einheit = "MM"
                        Case False     'wenn Einheit = inch
                            Einheit = "IN"
                    End Select


                    Path = System.IO.Path.Combine(Path1:=IO.Path.GetDirectoryName(PCD_Part.FullName), Path2:=IO.Path.GetFileNameWithoutExtension(PCD_Part.FullName))

                    Dim CmdArgs As String = Command()

                    If Not CmdArgs.Trim = "" Then
                        Dim Parameterliste() As String

                        ' The arguments are split on "|". If the first field is "a", the run is
                        ' silent. If the second field is "a", the run is also silent and the third
                        ' field is the output path. Otherwise the second field is the path.
                        ' Example: "a|a|C:\out\part" gives a silent run with Path "C:\out\part".
                        Parameterliste = CmdArgs.Split("|"c)


                        If Parameterliste(0).Trim.ToLower = "a" Then 'schnittstelle wird aus dem Batch aufgerufen
                            SilentMode = True 'Dann gibt es den SilentMode
                        End If

                        Select Case If(Parameterliste.Length > 1, Parameterliste(1), "").Trim.ToLower

                            Case "a"
                                SilentMode = True

                                If Parameterliste.Length > 2 Then
                                    If Parameterliste(2).Trim.Length > 0 Then
                                        Path = Parameterliste(2).Trim
                                    End If
                                End If

                            Case Else 'Typ ist = p 
                                If Parameterliste.Length > 1 Then
                                    If Parameterliste(1).Trim.Length > 0 Then
                                        Path = Parameterliste(1).Trim
                                    End If
                                End If
                        End Select


                    End If

                    ' Quotes around a path given on the command line are removed.
                    Path = Path.Replace(Chr(34), "").Trim 'Anführungszeichen löschen

                    ' A path ending in a backslash is taken as a folder. The part name without its
                    ' last four characters is appended, so "Teil1.xyz" becomes "Teil1".
                    If Path.EndsWith("\") Then
                        Path += PCD_Part.Name.Substring(0, PCD_Part.Name.Length - 4)
                    End If

                    ' A trailing ".dev" in any case is cut off, because ".dev" is appended again
                    ' wherever Path is used.
                    If Path.Substring(Path.Length() - 4).ToLower = ".dev" Then
                        Path = Path.Substring(0, Path.Length - 4)
                    End If
                    tbxSavePath.Text = Path & ".dev"


                    ' LastFile.txt is overwritten on every start and holds only the current .dev
                    ' path.
                    FileOpen(1, System.IO.Path.Combine(Path1:=FolderAllUserSettings, Path2:="LastFile.txt"), OpenMode.Output)
                    PrintLine(1, Path & ".dev")
                    FileClose(1)

                    FileList = New List(Of String)
                    NewFileList = New List(Of String)
                    ' FileList stays empty when the .dev file is missing or empty. WerteSchreiben
                    ' takes that as the signal to write a new file.
                    If System.IO.File.Exists(Path & ".dev") Then 'Nachschauen ob die als Übergabeparameter einzulesende Datei existiert
                        FileOpen(1, Path & ".dev", OpenMode.Input) 'Datei öffnen
                        Do While EOF(1) = False 'Einlesen der Datei bis zum Ende
                            FileList.Add(LineInput(1))
                        Loop
                        FileClose(1) 'Abschluss der Datei
                    End If

                    Call SetDataGridViewColorsFormats(DataGridView1, Color.White, Color.FromArgb(19, 46, 53), True)
                    Call mdlVariablenUndFunktionen.DoubleBuffered(DataGridView1, True)


                    SaveMenu.ToolTipText = tbxSavePath.Text

                    'Einlesen der gesetzten Kommandos
                    Call ReadPcdCommands()

                Else
                    MessageBox.Show(New Form With {.TopMost = True}, LangStrForMsg(0) & vbNewLine & vbLf & LangStrForMsg(1), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End

                End If
            Else
                End
            End If


            ' In silent mode the form is never shown. The timer presses OK, which writes the file
            ' and ends the process.
            If SilentMode = True Then
                TimerCloseForm.Start()
            Else
                Me.Visible = True
            End If

        Catch ex As Exception
            Call WriteErrorMessage(ex)
        End Try
    End Sub


    Private Sub ReadPcdCommands()
        Try
            PCD_Cmds = PCD_Part.Commands


            MyMMs = New List(Of MMParameter) 'Übernehmen letzter FID, Zähler und Daten für erneute Bedingung

            Dim MyMMPar As New MMParameter

            ' Scans backwards so that the last alignment with ID "3DCS" in the part program is
            ' used. Exit For below stops after the first match.
            For iCmd = PCD_Cmds.Count To 1 Step -1

                PCD_Cmd = PCD_Cmds.Item(iCmd)

                If PCD_Cmd.IsAlignment() And (PCD_Cmd.ID = "3DCS") Then 'Nach korrekter Bedingung Suchen - Es wird Kommandoblock unter   3DCS - Command gesucht, mit welchem die Parameter weitergeben werden sollen

                    PCD_Cmds.InsertionPointAfter(PCD_Cmd)

                    ' Collects constructed features from that alignment onward. Alignments with ID
                    ' "3DCS" or an empty ID stay inside the block, and any other alignment ends
                    ' it.
                    For iCmd2 = iCmd To PCD_Cmds.Count 'innerhalb der Bedingung alle Zellen ausfüllen

                        PCD_Cmd = PCD_Cmds.Item(iCmd2)
                        Select Case True
                            Case PCD_Cmd.IsConstructedFeature() 'MM Befunden
                                Dim AktFID As String = PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.ID, 0) 'FID aktuell auslesen

                                'Lese Daten aus
                                MyMMPar.ConstRefID = PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.REF_ID, 0)
                                MyMMPar.X = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_X, 0))
                                MyMMPar.TX = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_X, 0))
                                ' A deviation is measured minus theoretical. For example, X 10.012
                                ' and TX 10.000 give ABW_X 0.012.
                                MyMMPar.ABW_X = MyMMPar.X - MyMMPar.TX
                                MyMMPar.Y = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_Y, 0))
                                MyMMPar.TY = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_Y, 0))
                                MyMMPar.ABW_Y = MyMMPar.Y - MyMMPar.TY
                                MyMMPar.Z = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_Z, 0))
                                MyMMPar.TZ = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_Z, 0))
                                MyMMPar.ABW_Z = MyMMPar.Z - MyMMPar.TZ

                                MyMMPar.I = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_I, 0))
                                MyMMPar.TI = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_I, 0))
                                MyMMPar.J = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_J, 0))
                                MyMMPar.TJ = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_J, 0))
                                MyMMPar.K = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.MEAS_K, 0))
                                MyMMPar.TK = CDbl(PCD_Cmd.GetText(PCDLRN.ENUM_FIELD_TYPES.THEO_K, 0))

                                DataGridView1.Rows.Add(MyMMPar.ConstRefID, MyMMPar.X, MyMMPar.Y, MyMMPar.Z, MyMMPar.I, MyMMPar.J, MyMMPar.K) 'im Datagrid sichtbar machen
                                ' MyMMPar is reused for every feature. Since it is a structure,
                                ' each Add keeps its own copy.
                                MyMMs.Add(MyMMPar) 'Neue MM der Liste hinzufügen, welche später in die Datei geschrieben wird

                            Case PCD_Cmd.IsAlignment()
                                Select Case PCD_Cmd.ID
                                    Case "3DCS", "" '- Block 
                                    Case Else
                                        Exit For
                                End Select
                        End Select
                    Next iCmd2
                    Exit For
                End If

            Next iCmd

        Catch ex As Exception
            Call WriteErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills PCD_App from the licence result and returns its Valid flag. Any exception returns
    ''' False, which ends the load.
    ''' </summary>
    Public Function LicenseExists() As Boolean 'Lizenz & PCDLRN Erstellung abfragen
        'neue lizenz routine
        'globale variable für pcdlrn mit objekt füllen
        Try
            Dim DatenEinlesen As Boolean
            Dim License As New Engine_PCDLRN.License()

            Dim MSGBoxInfos_License As Engine_PCDLRN.License.MSGBoxComments_ApplicationInformations
            MSGBoxInfos_License = Nothing
            MSGBoxInfos_License.CodeKeyForReadLicenseOrLicenseRequest = 100

            MSGBoxInfos_License.ApplicationPath = Application.StartupPath
            If Strings.Right(MSGBoxInfos_License.ApplicationPath, 1) <> "\" Then MSGBoxInfos_License.ApplicationPath += "\"
            ' The licence file is expected next to the executable, which is why a trailing
            ' backslash is added above.
            MSGBoxInfos_License.LicenseOrLicenseRequestFile = MSGBoxInfos_License.ApplicationPath & "PCD3DCS_license.dat"

            MSGBoxInfos_License.FolderAlleUserSettings = FolderAllUserSettings
            If Strings.Right(MSGBoxInfos_License.FolderAlleUserSettings, 1) <> "\" Then MSGBoxInfos_License.FolderAlleUserSettings += "\"

            ' Kept equal to the code key in ShowLicenseData.
            MSGBoxInfos_License.SoftwareCodeKey = 160476
            MSGBoxInfos_License.ApplicationMajorVersion = My.Application.Info.Version.Major
            MSGBoxInfos_License.CommentApplicationMajorVersionIsHigherThanInLicense = "The license you are using is not matching to the product"
            MSGBoxInfos_License.CommentExpiryDateExceeded = "Expiry Date Exceeded"
            MSGBoxInfos_License.CommentExpiryDateWillBeExceeded1 = "The license will expire in "
            MSGBoxInfos_License.CommentExpiryDateWillBeExceeded2 = " day(s)."
            MSGBoxInfos_License.CommentFalsePortlockID = "Portlock ID doesn't match to the license"
            MSGBoxInfos_License.CommentFalseSoftwareCodeKey = "Wrong Software Code Key"
            MSGBoxInfos_License.CommentTitle = My.Application.Info.AssemblyName

            MSGBoxInfos_License.MSGBOXInfoPCDMISHasToBeStarted = "PC-DMIS has to be started!"


            'Sprachstings
            With MSGBoxInfos_License.LanguageStrings
                .Lizenz1 = "License Information for:"
                .Lizenz2 = "OK"
                .Lizenz3 = "Create a new license request file"

                .LicenseRequest1 = "Licence Request"
                .LicenseRequest2 = "Customer Data"
                .LicenseRequest3 = "Company Name"
                .LicenseRequest4 = "Plant name Or location"
                .LicenseRequest5 = "Type of License"
                .LicenseRequest6 = "Temporary License(demo license)"
                .LicenseRequest7 = "Licence without time limit"
                .LicenseRequest8 = "Order Number"
                .LicenseRequest9 = "Please send your license request to the e-mail address licensing@vendor.example"
                .LicenseRequest10 = "Create file"
                .LicenseRequest11 = "Exit"
                .LicenseRequest12 = "Additional parameters"
                .LicenseRequest13 = "Single"
                .LicenseRequest14 = "Floating"

                .AdditionalOptions = New List(Of String)

                .InfoUeber4 = "Licence for"
                .InfoUeber5 = "City"
                .InfoUeber6 = "License Typ>> e"
                .InfoUeber7 = "Expiry Date"
                .InfoUeber8 = "Dongle ID"
                .InfoUeber9 = "Order number"
                .InfoUeber10 = "Licence Version"
                .InfoUeber11 = "Licence extent"
                .InfoUeber12 = "Single user licence"
                .InfoUeber13 = "Work licence"
                .InfoUeber14 = "Group licence"
                .InfoUeber15 = "Demo licence"
                .InfoUeber16 = "Permanent licence"
                .InfoUeber17 = "Without time limit"
            End With


            Dim LicenseInfos_PCDObjekt As Engine_PCDLRN.License.LicenseInfos

            LicenseInfos_PCDObjekt = License.ReadLicenseOrLicenseRequestFile(MSGBoxInfos_License)


            PCD_App = LicenseInfos_PCDObjekt.PCDLRNObject
            DatenEinlesen = CBool(LicenseInfos_PCDObjekt.Valid)

            Return DatenEinlesen
        Catch ex As Exception
            WriteErrorMessage(ex)
            GoTo LizenzAbbruch
        End Try
LizenzAbbruch:
        Return False
    End Function

    ''' <summary>
    ''' The comparison ignores case.
    ''' </summary>
    Private Function MyFIndex(ByVal MyMMList As List(Of MMParameter), ByVal MyFid As String) As Integer 'Bekommt eine Liste und eine FID - Index wird Zurückgegeben - Wichtig, um die Parameter aus einer neuen Liste (ABW_X...K) auszulesen und zu übernehmen
        Try
            For Index = 0 To (MyMMList.Count - 1) 'Durch alle Elemente der Liste springen
                If MyMMList(Index).ConstRefID.ToUpper = MyFid.ToUpper Then 'Wenn die Liste die FID enthält 
                    Return Index 'wird der Indexwert zurückgegeben, damit später der X, Y, Z, I, J, K aus MyMMs an der richtigen Stelle übergeben werden
                End If
            Next
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        ' Reached both when the FID is missing and on an error, and both give index -1.
        Return -1
    End Function

    Private Function MyCounter(ByVal MyZaehlerList As List(Of ZaehlerParameter), ByVal MyFid As String) As Integer 'Bekommt eine Liste und eine FID - Zähler wird Zurückgegeben
        Try
            For Index = 0 To (MyZaehlerList.Count - 1) 'Durch alle Elemente der Liste springen
                If MyZaehlerList(Index).FID.ToUpper = MyFid.ToUpper Then 'Wenn die Liste die FID enthält 
                    ' For example, LastCounter 3 gives 4.
                    Return MyZaehlerList(Index).LastCounter + 1 'wird der um 1 erhöhte Zählerwert der Liste zurückgegeben
                End If
            Next
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        ' An FID not yet in the file starts at counter 1.
        Return 1
    End Function
    Dim FileList As New List(Of String)
    Dim NewFileList As New List(Of String)
    Dim Path As String
    Dim Einheit As String

    'Übergabeparameter für die Werteübergabe aus dem *.dev File
    Dim Arg1 As String
    Dim Arg2 As String

    Dim SavePath As String
    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOK.Click
        ' Only sets the flag. The writing happens in the Closing handler.
        Clicked = True
        Me.Close()
    End Sub
    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        ' Ends without writing anything.
        Call ReleasePcd()
        End
    End Sub
    Private Sub TimerCloseForm_Tick(sender As Object, e As EventArgs) Handles TimerCloseForm.Tick
        Try
            ' Stopped first so the tick presses OK only once.
            TimerCloseForm.Stop()
            butOK.PerformClick()
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

    Private Function ShowLicenseData() As Boolean
        Try
            ' The form is minimised while the licence dialog is open and restored afterwards.
            Me.WindowState = FormWindowState.Minimized

            Dim License As New Engine_PCDLRN.License()

            Dim MSGBoxInfos_License As Engine_PCDLRN.License.MSGBoxComments_ApplicationInformations
            MSGBoxInfos_License = Nothing
            MSGBoxInfos_License.ApplicationPath = Application.StartupPath
            If Strings.Right(MSGBoxInfos_License.ApplicationPath, 1) <> "\" Then MSGBoxInfos_License.ApplicationPath += "\"


            MSGBoxInfos_License.FolderAlleUserSettings = FolderAllUserSettings
            If Strings.Right(MSGBoxInfos_License.FolderAlleUserSettings, 1) <> "\" Then MSGBoxInfos_License.FolderAlleUserSettings += "\"

            MSGBoxInfos_License.SoftwareCodeKey = 160476
            MSGBoxInfos_License.LicenseOrLicenseRequestFile = "PCD3DCS_license.DAT"
            MSGBoxInfos_License.ApplicationMajorVersion = My.Application.Info.Version.Major

            'Sprachstings
            With MSGBoxInfos_License.LanguageStrings
                .Lizenz1 = LangStrForLicense(0)
                .Lizenz2 = LangStrForLicense(1)
                .Lizenz3 = LangStrForLicense(2)

                .LicenseRequest1 = LangStrForLicenseRequest(0)
                .LicenseRequest2 = LangStrForLicenseRequest(1)
                .LicenseRequest3 = LangStrForLicenseRequest(2)
                .LicenseRequest4 = LangStrForLicenseRequest(3)
                .LicenseRequest5 = LangStrForLicenseRequest(4)
                .LicenseRequest6 = LangStrForLicenseRequest(5)
                .LicenseRequest7 = LangStrForLicenseRequest(6)
                .LicenseRequest8 = LangStrForLicenseRequest(7)
                .LicenseRequest9 = LangStrForLicenseRequest(8)
                .LicenseRequest10 = LangStrForLicenseRequest(9)
                .LicenseRequest11 = LangStrForLicenseRequest(10)
                .LicenseRequest12 = LangStrForLicenseRequest(11)
                .LicenseRequest13 = LangStrForLicenseRequest(12)
                .LicenseRequest14 = LangStrForLicenseRequest(13)

                .AdditionalOptions = New List(Of String)


                .InfoUeber4 = LangStrForInfoAbout(4)
                .InfoUeber5 = LangStrForInfoAbout(5)
                .InfoUeber6 = LangStrForInfoAbout(6)
                .InfoUeber7 = LangStrForInfoAbout(7)
                .InfoUeber8 = LangStrForInfoAbout(8)
                .InfoUeber9 = LangStrForInfoAbout(9)
                .InfoUeber10 = LangStrForInfoAbout(10)
                .InfoUeber11 = LangStrForInfoAbout(11)
                .InfoUeber12 = LangStrForInfoAbout(12)
                .InfoUeber13 = LangStrForInfoAbout(13)
                .InfoUeber14 = LangStrForInfoAbout(14)
                .InfoUeber15 = LangStrForInfoAbout(15)
                .InfoUeber16 = LangStrForInfoAbout(16)
                .InfoUeber17 = LangStrForInfoAbout(17)
                .InfoUeber17 = LangStrForInfoAbout(18)
                .InfoUeber17 = LangStrForInfoAbout(19)
                .InfoUeber17 = LangStrForInfoAbout(20)
                .InfoUeber17 = LangStrForInfoAbout(21)
                .InfoUeber17 = LangStrForInfoAbout(22)
                .InfoUeber17 = LangStrForInfoAbout(23)
                .InfoUeber17 = LangStrForInfoAbout(24)

            End With


            Dim isLicensed As Boolean = CBool(License.ShowLicenseInformations(MSGBoxInfos_License))


            Me.WindowState = FormWindowState.Normal

            Return True
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        Return False
    End Function

    Private Sub butLicInfo_Click(sender As Object, e As EventArgs)
        Call ShowLicenseData()
    End Sub



    Private Sub frmHaupt_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Try
            Call ShowLicenseData()
        Catch ex As Exception
            Call WriteErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the deviations. With no previous lines, a new file is created with header, geometry
    ''' and counter 1. Otherwise the old lines are copied and one new "20" row is added per feature
    ''' block whose FID is still in the part program.
    ''' </summary>
    Private Function WerteSchreiben() As Boolean
        Try
            Dim CounterList As List(Of ZaehlerParameter) = GetCounterPar(Path & ".dev") 'Neue Liste um die aktuellen Zählerparameter aufzuzeigen 'Zähler ermitteln


            'Daten für die neue Bedingung anpassen
            Dim FlagMM As Boolean = False 'Variable zum Setzen des Such-Flag um einen MM zu finden
            Dim myFID As String = Nothing


            If FileList.Count = 0 Then 'Datei existiert noch nicht
                'neue Datei anlegen und den Kopf schreiben
                FileOpen(1, Path & ".dev", OpenMode.Output)
                ' The file starts with a "30" line holding the unit and a separator row. The
                ' update pass skips that first separator.
                PrintLine(1, "30" & vbTab & Einheit)
                PrintLine(1, " " & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|")

                'MMs reinschreiben
                For i = 0 To MyMMs.Count - 1
                    PrintLine(1, "10" & vbTab & MyMMs(i).ConstRefID)
                    PrintLine(1, "11" & vbTab & "0" & vbTab & "1" & vbTab & "- 1")

                    ' "0.00000" rounds to five decimals, so 0.0123456 becomes "0.01235".
                    ' String.Format uses the current culture, so the decimal separator follows the
                    ' machine's regional settings.
                    Dim SX As String = String.Format("{0:0.00000}", MyMMs(i).TX)
                    Dim SY As String = String.Format("{0:0.00000}", MyMMs(i).TY)
                    Dim SZ As String = String.Format("{0:0.00000}", MyMMs(i).TZ)
                    Dim SI As String = String.Format("{0:0.00000}", MyMMs(i).I)
                    Dim SJ As String = String.Format("{0:0.00000}", MyMMs(i).J)
                    Dim SK As String = String.Format("{0:0.00000}", MyMMs(i).K)

                    Dim ABW_X As String = String.Format("{0:0.00000}", MyMMs(i).ABW_X)
                    Dim ABW_Y As String = String.Format("{0:0.00000}", MyMMs(i).ABW_Y)
                    Dim ABW_Z As String = String.Format("{0:0.00000}", MyMMs(i).ABW_Z)

                    ' Per feature the lines are: "12" theoretical X Y Z, "13" measured I J K, and
                    ' "20" with counter 1 and the X Y Z deviations.
                    PrintLine(1, "12" & vbTab & "0" & vbTab & SX & vbTab & SY & vbTab & SZ)
                    PrintLine(1, "13" & vbTab & "0" & vbTab & SI & vbTab & SJ & vbTab & SK)
                    PrintLine(1, "20" & vbTab & "1" & vbTab & ABW_X & vbTab & ABW_Y & vbTab & ABW_Z)

                    PrintLine(1, " " & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|")

                Next


                FileClose(1)
                ' The new file already holds counter 1 for every feature, so the update pass is
                ' skipped.
                GoTo Abbruch 'Datei ist neu angelegt
            End If

            '---------------------------------------------------------------------

            For i = 0 To FileList.Count - 1 'Zeilenhaft Sichten
                '-------------------------------------------------
                NewFileList.Add(FileList(i))

                Dim ParSplit() As String

                If Strings.Left(FileList(i), 2) = "10" Then
                    ParSplit = Split(FileList(i), vbTab)
                    myFID = ParSplit(1)

                End If

                If Strings.Left(FileList(i), 1) = " " Then

                    ' The first line starting with a space is the separator under the "30" unit
                    ' header and has no deviations of its own. Every later one closes a feature
                    ' block. FlagMM is never reset, so only that first separator is skipped.
                    If FlagMM = False Then 'Flag ist false mit first in because of 0 Item = " " - Dann erst wird long zu false und nicht wieder auf true gebracht. Hier wird also gebrochen

                        FlagMM = True
                    Else

                        If FlagMM = True Then
                            ' Holen der Parameter hinter 20\Counter\X\Y\Z aus MyMMs Folgende Abfrage = Sucht die FID und gibt den Index aus
                            Dim myFIDpos As Integer = MyFIndex(MyMMs, myFID)
                            ' A block whose FID is no longer in the part program stays as it is.
                            If myFIDpos < 0 Then Continue For

                            ' This removes the separator that was just copied from FileList. The
                            ' new "20" row goes in its place, and the separator is added back
                            ' after it, so each feature block gains one row at its end.
                            NewFileList.RemoveAt(NewFileList.Count - 1) 'Letzte Zeile entfernen, da dort nur die Leerzeichen gelöscht werden müssen
                            'Hinzufügen der neuen Bedingung mit Folgender Abfrage des Indexwertes als myFIDpos aus MyMMs = X/Y/Z und dem Zähler der Fid aus der ZaehlerList (CounterList)
                            Dim ABW_X As String = String.Format("{0:0.00000}", MyMMs(myFIDpos).ABW_X)
                            Dim ABW_Y As String = String.Format("{0:0.00000}", MyMMs(myFIDpos).ABW_Y)
                            Dim ABW_Z As String = String.Format("{0:0.00000}", MyMMs(myFIDpos).ABW_Z)
                            ' The counter is the block's last counter plus one. For example, a
                            ' block ending in "20 3 …" gets "20 4 …".
                            NewFileList.Add("20" & vbTab & CStr(MyCounter(CounterList, MyMMs(myFIDpos).ConstRefID)) & vbTab & ABW_X & vbTab & ABW_Y & vbTab & ABW_Z)
                            NewFileList.Add(" " & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|" & vbTab & "|")
                            myFID = Nothing
                        End If
                    End If
                End If

            Next

            FileOpen(1, Path & ".dev", OpenMode.Output)
            For i = 0 To NewFileList.Count - 1
                PrintLine(1, NewFileList(i))
            Next
            FileClose(1)
Abbruch:
            Clicked = False
        Catch ex As Exception
            Call WriteErrorMessage(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Clicked True writes the file first. Either way the references are released and End stops the
    ''' process, so the form is never disposed normally.
    ''' </summary>
    Private Sub frmHaupt_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Select Case Clicked
                Case False
                    e.Cancel = False
                Case True
                    Call WerteSchreiben()
                    e.Cancel = True
                    Call ReleasePcd()
                    End
            End Select
            If e.Cancel = False Then
                Call ReleasePcd()
                End
            End If
        Catch ex As Exception
            Call WriteErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set by OK, Save and the silent timer. When it is True, closing writes the deviations.
    ''' </summary>
    Dim Clicked As Boolean = False

    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        Clicked = True
        Me.Close()
    End Sub

    Private Sub BeendenMenu_Click(sender As Object, e As EventArgs) Handles BeendenMenu.Click
        Call ReleasePcd()
        End
    End Sub

    Private Sub LizenzinfoMenu_Click(sender As Object, e As EventArgs) Handles LizenzinfoMenu.Click
        Call ShowLicenseData()
    End Sub

    Private Sub Add_Handler()
        Try 'Alle Items durchgehen
            'Datei-Menu
            For Each MenuItem As ToolStripMenuItem In MenuLeiste.Items
                'MouseEnter und MouseLeave-Ereignis-Handler zuweisen
                AddHandler MenuItem.MouseEnter, AddressOf DateiMenu_MouseEnter
                AddHandler MenuItem.MouseLeave, AddressOf DateiMenu_MouseLeave

                'Sprache
                For Each MenuSubItem As ToolStripMenuItem In MenuItem.DropDownItems
                    'MouseEnter und MouseLeave-Ereignis-Handler zuweisen
                    AddHandler MenuSubItem.MouseEnter, AddressOf DateiMenu_MouseEnter
                    AddHandler MenuSubItem.MouseLeave, AddressOf DateiMenu_MouseLeave
                    For Each MenuSubSubItem As ToolStripMenuItem In MenuSubItem.DropDownItems
                        'MouseEnter und MouseLeave-Ereignis-Handler zuweisen
                        AddHandler MenuSubSubItem.MouseEnter, AddressOf DateiMenu_MouseEnter
                        AddHandler MenuSubSubItem.MouseLeave, AddressOf DateiMenu_MouseLeave
                    Next
                Next
            Next

            'Auch für die Sprach-Items
            For Each SprachItem As ToolStripMenuItem In SpracheMenu.DropDownItems
                'Click-Ereignis-Handler zuweisen
                AddHandler SprachItem.Click, AddressOf MenuLanguage_Click
            Next
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

    'Handler um Ändern der Schrift-Farbe zu handeln
    Private Sub DateiMenu_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim MenuItemParent As ToolStripMenuItem
        MenuItemParent = DirectCast(sender, ToolStripMenuItem)
        ' Black on hover and white on leave match the white menu text set in the designer.
        MenuItemParent.ForeColor = Color.Black
    End Sub

    Private Sub DateiMenu_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim MenuItemParent As ToolStripMenuItem
        MenuItemParent = DirectCast(sender, ToolStripMenuItem)
        MenuItemParent.ForeColor = Color.White
    End Sub

    Private Sub MenuLanguage_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim MenuLanguageItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ' The item name picks the language saved in the settings. An unmatched name changes
            ' nothing.
            Select Case MenuLanguageItem.Name
                Case "MenuGerman"
                    Call ChangeLanguages("German")

                Case "MenuEnglish"
                    Call ChangeLanguages("English")

                Case "MenuChineseSimplified"
                    Call ChangeLanguages("Chinese Simplified")

                Case "MenuTraditionalChinese"
                    Call ChangeLanguages("Traditional Chinese")

                Case "MenuCzech"
                    Call ChangeLanguages("Czech")

                Case "MenuDutch"
                    Call ChangeLanguages("Dutch")

                Case "MenuFrench"
                    Call ChangeLanguages("French")

                Case "MenuHungarian"
                    Call ChangeLanguages("Hungarian")

                Case "MenuItalian"
                    Call ChangeLanguages("Italian")

                Case "MenuJapanese"
                    Call ChangeLanguages("Japanese")

                Case "MenuKorean"
                    Call ChangeLanguages("Korean")

                Case "MenuPolish"
                    Call ChangeLanguages("Polish")

                Case "MenuPortuguese"
                    Call ChangeLanguages("Portuguese")

                Case "MenuRussian"
                    Call ChangeLanguages("Russian")

                Case "MenuSpanish"
                    Call ChangeLanguages("Spanish")

                Case "MenuSwedish"
                    Call ChangeLanguages("Swedish")

                Case "MenuTurkish"
                    Call ChangeLanguages("Turkish")
            End Select
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

    Private Function ChangeLanguages(ByVal Language As String) As Boolean
        Try
            'Alle auf ungechecked setzen
            For Each MenuItem As ToolStripMenuItem In SpracheMenu.DropDownItems
                MenuItem.Checked = False
            Next
            ' Saved before SpracheLaden, which reads the language back from the settings.
            With My.Settings
                .AppLanguage = Language
                .Save()
            End With
            Call SpracheLaden()
            Return True
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Called before every End so this form holds no part program objects when the process stops.
    ''' </summary>
    Private Sub ReleasePcd()
        'Alle PCD Objekte freigeben
        PCD_App = Nothing
        PCD_Part = Nothing
        PCD_Cmds = Nothing
        PCD_Cmd = Nothing
    End Sub

End Class
