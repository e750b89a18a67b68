''' <summary>
''' Loads the interface texts for the chosen language and applies them to the main form.
''' SpracheLaden copies &lt;AppLanguage&gt;.dll from the program's LanguageFiles folder to
''' resource.dll in the shared settings folder. English is used when the setting is empty. It reads
''' that copy as UTF-8 text and sorts its lines into the five public lists by the section header
''' last seen. It then calls UebersetzungLaden, which sets captions from LangStrForMenu by position
''' and hands on to SetMenuLanguageStrings for the language items and their check mark. Entries are
''' addressed only by their order within a section, so the Menu section must keep its order and hold
''' at least 26 entries.
''' </summary>
Module mdlSprache

    ''' <summary>
    ''' Filled in file order by SpracheLaden. An index is the entry's position inside its section,
    ''' not the number written before the colon.
    ''' </summary>
    Public LangStrForMsg As New List(Of String)
    Public LangStrForMenu As New List(Of String)
    Public LangStrForLicense As New List(Of String)
    Public LangStrForInfoAbout As New List(Of String)
    Public LangStrForLicenseRequest As New List(Of String)

    ''' <summary>
    ''' Holds the header of the section being read, with colons trimmed, e.g. "[Menu]". It is not
    ''' reset when SpracheLaden starts, so entries before a file's first header go to the section
    ''' last read.
    ''' </summary>
    Private AktuellerBereich As String = ""

    Public Sub SpracheLaden()
        Dim YES As Boolean = True
        Dim ZeilenText As String = "", DateiText As String = ""

        ' The lists are emptied first so that a repeated load replaces the texts rather than
        ' appending to them.
        LangStrForMsg.Clear()
        LangStrForMenu.Clear()
        LangStrForLicense.Clear()
        LangStrForInfoAbout.Clear()
        LangStrForLicenseRequest.Clear()
        Try
            Dim clsAccRights As New Engine.UserAccessRights("")
            Dim PathSrc As String = IO.Path.Combine(APPPath, "LanguageFiles\")
            Dim PathDst As String = IO.Path.Combine(FolderAllUserSettings, "Language\")
            If IO.Directory.Exists(PathSrc) Then
                If Not IO.Directory.Exists(PathDst) Then
                    Dim result As Boolean = clsAccRights.DirectoryPermissionsExist(FolderAllUserSettings, FolderAllUserSettings, "MkDir")
                    ' End terminates the whole application at once when the shared settings folder
                    ' may not be created. The permission check for copying below does the same.
                    If result = False Then End
                    IO.Directory.CreateDirectory(PathDst)
                End If

                clsAccRights = New Engine.UserAccessRights(PathDst)
                Dim ExistPermission As Boolean = clsAccRights.DirectoryPermissionsExist(FolderAllUserSettings, PathDst, "FileCopy")
                If Not ExistPermission Then End
                Dim lang As String = "English"
                With My.Settings
                    If Not String.IsNullOrEmpty(.AppLanguage) Then lang = .AppLanguage
                End With
                ' FileCopy overwrites any earlier resource.dll, so the file read below is the
                ' language just chosen.
                FileCopy(IO.Path.Combine(PathSrc, lang + ".dll"), IO.Path.Combine(PathDst, "resource.dll"))


                Dim check As Boolean = IO.File.Exists(IO.Path.Combine(PathDst, "resource.dll"))
                If check = YES Then

                    Dim clFiles As New Engine.Files()
                    Dim SplitText() As String = Nothing
                    DateiText = clFiles.ReadUTF8File(FolderAllUserSettings, IO.Path.Combine(PathDst, "resource.dll"))
                    ' Lines are split on CR LF only, so a file with bare LF endings arrives as a
                    ' single line.
                    SplitText = Split(DateiText, vbCrLf)
                    For i As Integer = 0 To (SplitText.Count - 1)
                        ZeilenText = SplitText(i)
                        ZeilenText.Replace(vbCrLf, "")

                        If ZeilenText = "" Then Continue For
                        ' A line lacking either bracket is an entry of the current section. Only
                        ' the text between its first and second colon is stored, so every entry
                        ' needs a colon.
                        If (ZeilenText.Contains("[") AndAlso ZeilenText.Contains("]")) = False Then
                            Select Case AktuellerBereich
                                Case "[Menu]"
                                    ' Entry 23 loses its trailing colon to the split, so the colon
                                    ' is added back: "23:File name:" becomes "File name:".
                                    If Split(ZeilenText, ":")(0) = "23" Then
                                        LangStrForMenu.Add(Split(ZeilenText, ":")(1) + ":")
                                    Else
                                        LangStrForMenu.Add(Split(ZeilenText, ":")(1))
                                    End If

                                Case "[MsgBoxes]"
                                    LangStrForMsg.Add(Split(ZeilenText, ":")(1))

                                Case "[License]"
                                    LangStrForLicense.Add(Split(ZeilenText, ":")(1))

                                Case "[LicenseRequest]"
                                    LangStrForLicenseRequest.Add(Split(ZeilenText, ":")(1))

                                Case "[InfoAbout]"
                                    LangStrForInfoAbout.Add(Split(ZeilenText, ":")(1))

                            End Select
                            Continue For
                        End If

                        If (ZeilenText.Contains("[") AndAlso ZeilenText.Contains("]")) = YES Then
                            ' A header such as "[Menu]:" is trimmed to "[Menu]" so that it matches
                            ' the cases above. Entries under any other header match no case and
                            ' are skipped.
                            AktuellerBereich = ZeilenText.Trim(":"c)
                            Continue For
                        End If

                    Next

                End If
                ' This is called even when resource.dll is missing. With empty lists, the first
                ' Item access throws and the exception is reported.
                UebersetzungLaden()

            End If

        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

    Public Sub UebersetzungLaden()

        Try
            ' Indices 0 to 5 are the menu bar captions, 23 is the file name label, and 24 and 25
            ' are the buttons. Indices 6 to 22 belong to SetMenuLanguageStrings. A shorter list
            ' throws at the first missing index, and every caption after it stays unchanged.
            With LangStrForMenu
                'Menu
                frmHaupt.DateiMenu.Text = .Item(0)
                frmHaupt.SpracheMenu.Text = .Item(1)
                frmHaupt.SaveMenu.Text = .Item(2)
                frmHaupt.BeendenMenu.Text = .Item(3)
                frmHaupt.InfoMenu.Text = .Item(4)
                frmHaupt.LizenzinfoMenu.Text = .Item(5)

                frmHaupt.lblDevFileName.Text = .Item(23)

                frmHaupt.butOK.Text = .Item(24)
                frmHaupt.butCancel.Text = .Item(25)
            End With

            SetMenuLanguageStrings()

        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Names each language item from entries 6 to 22, then marks the item for the stored
    ''' AppLanguage.
    ''' </summary>
    Private Sub SetMenuLanguageStrings()
        Try
            With frmHaupt
                .MenuGerman.Text = LangStrForMenu.Item(6)
                .MenuEnglish.Text = LangStrForMenu.Item(7)
                .MenuFrench.Text = LangStrForMenu.Item(8)
                .MenuItalian.Text = LangStrForMenu.Item(9)
                .MenuJapanese.Text = LangStrForMenu.Item(10)
                .MenuChineseSimplified.Text = LangStrForMenu.Item(11)
                .MenuTraditionalChinese.Text = LangStrForMenu.Item(12)
                .MenuKorean.Text = LangStrForMenu.Item(13)
                .MenuDutch.Text = LangStrForMenu.Item(14)
                .MenuPolish.Text = LangStrForMenu.Item(15)
                .MenuPortuguese.Text = LangStrForMenu.Item(16)
                .MenuRussian.Text = LangStrForMenu.Item(17)
                .MenuSwedish.Text = LangStrForMenu.Item(18)
                .MenuSpanish.Text = LangStrForMenu.Item(19)
                .MenuCzech.Text = LangStrForMenu.Item(20)
                .MenuTurkish.Text = LangStrForMenu.Item(21)
                .MenuHungarian.Text = LangStrForMenu.Item(22)


                ' Checked is only ever set to True on the match, and no other item is cleared
                ' here. An empty AppLanguage checks no item, even though SpracheLaden loads
                ' English for it.
                Select Case My.Settings.AppLanguage
                    Case "Chinese Simplified"
                        .MenuChineseSimplified.Checked = True
                    Case "Traditional Chinese"
                        .MenuTraditionalChinese.Checked = True
                    Case "Czech"
                        .MenuCzech.Checked = True
                    Case "Dutch"
                        .MenuDutch.Checked = True
                    Case "English"
                        .MenuEnglish.Checked = True
                    Case "French"
                        .MenuFrench.Checked = True
                    Case "German"
                        .MenuGerman.Checked = True
                    Case "Hungarian"
                        .MenuHungarian.Checked = True
                    Case "Italian"
                        .MenuItalian.Checked = True
                    Case "Japanese"
                        .MenuJapanese.Checked = True
                    Case "Korean"
                        .MenuKorean.Checked = True
                    Case "Polish"
                        .MenuPolish.Checked = True
                    Case "Portuguese"
                        .MenuPortuguese.Checked = True
                    Case "Russian"
                        .MenuRussian.Checked = True
                    Case "Spanish"
                        .MenuSpanish.Checked = True
                    Case "Swedish"
                        .MenuSwedish.Checked = True
                    Case "Turkish"
                        .MenuTurkish.Checked = True
                End Select

            End With
        Catch ex As Exception
            WriteErrorMessage(ex)
        End Try
    End Sub

End Module
