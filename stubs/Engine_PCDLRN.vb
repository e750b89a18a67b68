' Stand-in for the licence check "Engine_PCDLRN" (licence file and dongle), which also hands over the
' measuring program's Application object. It always refuses: no key, setting, date or test makes it pass.

Namespace Engine_PCDLRN

    ''' <summary>
    ''' Only CommentTitle is read from Infos in this stub, and the result never carries a
    ''' PCDLRNObject, so a caller gets no Application object whatever the paths, code keys or
    ''' version hold.
    ''' </summary>
    Public Class License

        Public Structure LanguageStringsLicense
            Dim Lizenz1 As String
            Dim Lizenz2 As String
            Dim Lizenz3 As String
            Dim LicenseRequest1 As String
            Dim LicenseRequest2 As String
            Dim LicenseRequest3 As String
            Dim LicenseRequest4 As String
            Dim LicenseRequest5 As String
            Dim LicenseRequest6 As String
            Dim LicenseRequest7 As String
            Dim LicenseRequest8 As String
            Dim LicenseRequest9 As String
            Dim LicenseRequest10 As String
            Dim LicenseRequest11 As String
            Dim LicenseRequest12 As String
            Dim LicenseRequest13 As String
            Dim LicenseRequest14 As String
            Dim AdditionalOptions As List(Of String)
            Dim InfoUeber4 As String
            Dim InfoUeber5 As String
            Dim InfoUeber6 As String
            Dim InfoUeber7 As String
            Dim InfoUeber8 As String
            Dim InfoUeber9 As String
            Dim InfoUeber10 As String
            Dim InfoUeber11 As String
            Dim InfoUeber12 As String
            Dim InfoUeber13 As String
            Dim InfoUeber14 As String
            Dim InfoUeber15 As String
            Dim InfoUeber16 As String
            Dim InfoUeber17 As String
        End Structure

        Public Structure MSGBoxComments_ApplicationInformations
            Dim CodeKeyForReadLicenseOrLicenseRequest As Integer
            Dim ApplicationPath As String
            Dim LicenseOrLicenseRequestFile As String
            Dim FolderAlleUserSettings As String
            Dim SoftwareCodeKey As Integer
            Dim ApplicationMajorVersion As Integer
            Dim CommentApplicationMajorVersionIsHigherThanInLicense As String
            Dim CommentExpiryDateExceeded As String
            Dim CommentExpiryDateWillBeExceeded1 As String
            Dim CommentExpiryDateWillBeExceeded2 As String
            Dim CommentFalsePortlockID As String
            Dim CommentFalseSoftwareCodeKey As String
            Dim CommentTitle As String
            Dim MSGBOXInfoPCDMISHasToBeStarted As String
            Dim LanguageStrings As LanguageStringsLicense
        End Structure

        Public Structure LicenseInfos
            Dim PCDLRNObject As Hexagon.Metrology.PCDLRN.Interop.PCDLRN.Application
            Dim Valid As Boolean
        End Structure

        ''' <summary>
        ''' Tells the user that no valid licence was found and hands over no Application object.
        ''' </summary>
        Public Function ReadLicenseOrLicenseRequestFile(Infos As MSGBoxComments_ApplicationInformations) As LicenseInfos
            MessageBox.Show("No valid licence was found.", Infos.CommentTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return New LicenseInfos With {.Valid = False}
        End Function

        ''' <summary>
        ''' Shows that no licence is present.
        ''' </summary>
        Public Function ShowLicenseInformations(Infos As MSGBoxComments_ApplicationInformations) As Boolean
            MessageBox.Show("No licence is present.", Infos.LanguageStrings.Lizenz1, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Function

    End Class

End Namespace
