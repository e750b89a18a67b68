' Holds the state and helpers shared by the program: the settings folder path, the PCDLRN
' automation objects, a process check, a folder listing, error reporting and grid styling.
' WriteErrorMessage is the common sink for caught exceptions. It shows the message in a topmost
' box and appends it to Debug.txt in FolderAllUserSettings, the same folder SpracheLaden copies
' its language file into.
Imports System.Runtime.InteropServices
Imports PCDLRN = Hexagon.Metrology.PCDLRN.Interop.PCDLRN

Module mdlVariablenUndFunktionen
    ''' <summary>
    ''' Resolves to the shared Public Documents folder plus Hexagon\&lt;assembly name&gt;\, ending
    ''' in a backslash.
    ''' </summary>
    Public FolderAllUserSettings As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) &
        "\Hexagon\" & My.Application.Info.AssemblyName & "\"
    ''' <summary>
    ''' Nothing in this module assigns it. It must hold a folder path before SpracheLaden runs,
    ''' because Path.Combine rejects Nothing.
    ''' </summary>
    Public APPPath As String

    ''' <summary>
    ''' Shared automation objects of the measurement application, kept here so that every form
    ''' reaches the same instances.
    ''' </summary>
    Public PCD_APP As PCDLRN.Application
    Public PCD_Part As PCDLRN.PartProgram
    Public PCD_Probes As PCDLRN.Probes
    Public PCD_Probe As PCDLRN.probe
    Public PCD_Tips As PCDLRN.Tips
    Public PCD_Tip As PCDLRN.Tip

    ''' <summary>
    ''' Kernel32 Sleep blocks the calling thread for the given milliseconds. On the UI thread, the
    ''' window stops responding meanwhile.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Expects the process name without ".exe". It returns False when no process matches or the
    ''' lookup fails, because the function's own name variable still holds its default.
    ''' </summary>
    Public Function ProzesGestartet(ProzesID As String) As Boolean
        Try
            Dim arrProzesse() As Process = Process.GetProcessesByName(ProzesID)
            If arrProzesse.Length > 0 Then Return True
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        Return ProzesGestartet
    End Function

    ''' <summary>
    ''' Lists the base names of files in strSuchOrdner that match the wildcard strKuerzel, top level
    ''' only. Names containing ^ or ~ are skipped: "A.prg" gives "A", while "A~1.prg" gives nothing.
    ''' It returns Nothing, not an empty list, when the folder is missing or an error occurs.
    ''' </summary>
    Public Function DirDurchsuchen(ByVal strPfad As String, ByVal strKuerzel As String, strSuchOrdner As String) As List(Of String)
        Try
            Dim filePaths As New List(Of String)
            Dim sFile As String
            If IO.Directory.Exists(strSuchOrdner) Then
                For Each fn As String In My.Computer.FileSystem.GetFiles(strSuchOrdner,
                                                              Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, strKuerzel)

                    sFile = IO.Path.GetFileName(fn)
                    If Split(sFile, "^").Length <= 1 And Split(sFile, "~").Length <= 1 Then ' Zukunftsdateien unberücksichtigt lassen vorerst

                        sFile = IO.Path.GetFileNameWithoutExtension(sFile)
                        filePaths.Add(sFile)

                    End If
                Next fn
                Return filePaths
            End If
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' DoubleBuffered is a protected property of DataGridView, so it is set through reflection to
    ''' reduce flicker while redrawing.
    ''' </summary>
    Public Sub DoubleBuffered(aDGV As DataGridView, Optional setting As Boolean = True)
        Dim dgvType As Type = aDGV.GetType()
        Dim pi As Reflection.PropertyInfo = dgvType.GetProperty(
            "DoubleBuffered", Reflection.BindingFlags.Instance Or
            Reflection.BindingFlags.NonPublic)
        pi.SetValue(aDGV, setting, Nothing)
    End Sub

    <Diagnostics.DebuggerStepThroughAttribute()>
    Sub WriteErrorMessage(ex As Exception)
        Dim ErrText As String = Format(Today, "dd.MM.yyyy") & " " & Format(TimeOfDay, "HH:mm:ss")
        Dim StrStackTrace As String = ex.StackTrace
        ' Keeps only the stack trace text after its last backslash, normally the source file name
        ' and position, wrapped in brackets.
        If StrStackTrace.Contains("\") = True Then
            StrStackTrace = (" (" & StrStackTrace.Remove(0, StrStackTrace.LastIndexOf("\"c) + 1) & ")").Replace(vbCrLf, "")
        End If

        Dim StrMessage As String = (ex.Message + StrStackTrace).Replace(vbCrLf, "; ")

        ' A TopMost owner keeps the message above other windows. It is disposed once the message is closed.
        Using OwnerForm As New Form With {.TopMost = True}
            MessageBox.Show(OwnerForm, StrMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Using

        ' exception to a file?
        Dim exceptionfileNamepath As New IO.FileInfo(IO.Path.Combine(FolderAllUserSettings, "Debug.txt"))
        ' The header is written only when the file is created. Each later call appends one line.
        If exceptionfileNamepath.Exists = False Then
            Using stream As New IO.StreamWriter(exceptionfileNamepath.FullName)
                stream.Write("/// Debug for " & Application.ProductName & " ///" & vbCrLf)
            End Using
        End If

        Using stream As New IO.StreamWriter(exceptionfileNamepath.FullName, True)
            stream.WriteLine(ErrText & "; Version " & Application.ProductVersion & "; " & StrMessage)
        End Using
    End Sub

    ''' <summary>
    ''' Farbendefinitionen für die Gridline
    ''' </summary>
    ''' <returns>Boolean als Return, ob es geklappt oder nicht hat.</returns>
    Public Function SetDataGridViewColorsFormats(ByRef MyDGV As DataGridView, ForeColor As Color, BackgroundColor As Color,
    Optional ByVal UseAlternativeRowDefaultCellStyle As Boolean = False) As Boolean
        ' Applies a fixed dark theme. Cell and header backgrounds are constants, while the text
        ' colour and the empty grid area come from the arguments. Returns True when all settings
        ' are applied, and False after the error has been reported.
        Try
            With MyDGV
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .EnableHeadersVisualStyles = False
                .BorderStyle = BorderStyle.None
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
                .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None

                .DefaultCellStyle.BackColor = Color.FromArgb(31, 56, 63)
                .BackgroundColor = BackgroundColor

                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(63, 83, 90)
                .RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(63, 83, 90)
                .RowsDefaultCellStyle.BackColor = Color.FromArgb(31, 56, 63)

                .DefaultCellStyle.ForeColor = ForeColor
                .ColumnHeadersDefaultCellStyle.ForeColor = ForeColor
                .RowHeadersDefaultCellStyle.ForeColor = ForeColor
                .RowsDefaultCellStyle.ForeColor = ForeColor

                .Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular)
                .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
                .RowHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular)
                .RowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)

                .RowTemplate.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)

                ' Alternate rows get their own darker background only when requested. Otherwise,
                ' every row uses RowsDefaultCellStyle.
                If UseAlternativeRowDefaultCellStyle = True Then
                    .AlternatingRowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(10, 50, 50)
                    .AlternatingRowsDefaultCellStyle.ForeColor = ForeColor
                End If

            End With
            Return True
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
        Return False
    End Function


End Module
