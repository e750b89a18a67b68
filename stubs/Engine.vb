' Small working replacement for the utility library "Engine" (user access rights and file reading),
' which can't be had. Only the members that src/ calls, each doing its work for real.

Namespace Engine

    ''' <summary>
    ''' Checks whether the current user may create folders, write files and write registry keys.
    ''' </summary>
    Public Class UserAccessRights
        ''' <summary>
        ''' The path is not needed for the checks here.
        ''' </summary>
        Public Sub New(Pfad As String)
        End Sub

        ''' <summary>
        ''' "MkDir": whether a folder may be created at Ordner, tried on its nearest existing parent.
        ''' "FileCopy": whether a file may be written into Ordner. A refusal is shown and gives False.
        ''' </summary>
        Public Function DirectoryPermissionsExist(LogOrdner As String, Ordner As String, Aktion As String) As Boolean
            Try
                Dim Versuch As String
                If Aktion = "MkDir" Then
                    Dim Vorhanden As String = Ordner
                    Do Until IO.Directory.Exists(Vorhanden)
                        Vorhanden = IO.Path.GetDirectoryName(Vorhanden)
                        If Vorhanden Is Nothing Then Throw New IO.DirectoryNotFoundException(Ordner)
                    Loop
                    Versuch = IO.Path.Combine(Vorhanden, IO.Path.GetRandomFileName())
                    IO.Directory.CreateDirectory(Versuch)
                    IO.Directory.Delete(Versuch)
                Else
                    Versuch = IO.Path.Combine(Ordner, IO.Path.GetRandomFileName())
                    IO.File.WriteAllText(Versuch, "")
                    IO.File.Delete(Versuch)
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("No permission for """ & Aktion & """ in " & Ordner & " (" & ex.Message & ")",
                                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Opens the key, written like "HKEY_CLASSES_ROOT\Name\", or its nearest existing parent for
        ''' writing. A refusal is shown and gives False.
        ''' </summary>
        Public Function WritePermissionsForRegistryExist(LogOrdner As String, Schluessel As String) As Boolean
            Try
                Dim Teile As New List(Of String)(Schluessel.Trim("\"c).Split("\"c))
                Dim Hive As RegistryHive = CType([Enum].Parse(GetType(RegistryHive), Teile(0).Substring(5).Replace("_", ""), True), RegistryHive)
                Teile.RemoveAt(0)
                Using Basis As RegistryKey = RegistryKey.OpenBaseKey(Hive, RegistryView.Default)
                    Do
                        Using Key As RegistryKey = Basis.OpenSubKey(String.Join("\", Teile), True)
                            If Key IsNot Nothing Then Return True
                        End Using
                        Teile.RemoveAt(Teile.Count - 1)
                    Loop
                End Using
            Catch ex As Exception
                MessageBox.Show("No write permission for the registry key " & Schluessel & " (" & ex.Message & ")",
                                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Return False
        End Function
    End Class

    Public Class Files
        ''' <summary>
        ''' The text of a file read as UTF-8.
        ''' </summary>
        Public Function ReadUTF8File(LogOrdner As String, Datei As String) As String
            Return IO.File.ReadAllText(Datei, Text.Encoding.UTF8)
        End Function
    End Class

End Namespace
