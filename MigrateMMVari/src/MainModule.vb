' Migrates settings for every user profile folder that sits beside the current user's profile. For
' each such profile, Main builds that profile's settings folder path. For profiles other than the
' one named on the command line, it first copies the current settings file into an "Old"
' subfolder. ConvertMMVariSettings then reloads the values from "Old" and saves them into the live
' file.
Imports System
Imports System.IO
Module MainModule

    Sub Main(ByVal args() As String)
        ' The first argument names the profile whose folder gets no backup copy; running with no
        ' arguments throws here.
        Dim namedProfile As String = args(0)
        Dim folder_LocalApplicationData As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' The folder that holds the profiles is the parent of this user's profile folder, whose
        ' name need not be the user name.
        Dim folder_UserProfile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Dim profilesFolder As String = folder_UserProfile.Substring(0, folder_UserProfile.Length - Path.GetFileName(folder_UserProfile).Length)
        Dim appDataFolder As String = folder_LocalApplicationData.Substring(folder_UserProfile.Length)
        Dim profilesFolderInfo As New DirectoryInfo(profilesFolder)
        For Each foundFolder As DirectoryInfo In profilesFolderInfo.GetDirectories()
            Dim folderpath As String = profilesFolder + foundFolder.Name + appDataFolder + "\Airlink Express"
            ' Any exception is swallowed, so a failing profile is skipped and the loop moves on to
            ' the next folder.
            Try
                If foundFolder.Name = namedProfile Then
                    ' No copy is made for the named profile, so its "Old" folder must already hold
                    ' a settings file; otherwise loading it throws and the profile is skipped.
                    ConvertMMVariSettings(folderpath)

                Else
                    If Directory.Exists(folderpath) Then

                        If Not Directory.Exists(folderpath + "\Old") Then
                            Directory.CreateDirectory(folderpath + "\Old")
                        End If

                        If File.Exists(folderpath + "\mmvarisettings.xml") Then
                            ' Overwrites any earlier backup, so on each run "Old" holds the
                            ' settings file as it was just before this conversion.
                            File.Copy(folderpath + "\mmvarisettings.xml", folderpath + "\Old\mmvarisettings.xml", True)
                        End If

                        ConvertMMVariSettings(folderpath)

                    End If
                End If
            Catch ex As Exception
            End Try


        Next

    End Sub

    ''' <summary>
    ''' Both objects read their own file, so the saved file keeps the destination's tables and
    ''' columns while taking every value from "Old"; values that failed to load there are saved as
    ''' defaults.
    ''' </summary>
    Private Sub ConvertMMVariSettings(ByVal userDir As String)
        Dim dstXML = New MMVariSettingsXML(userDir)
        Dim srcXML = New MMVariSettingsXML(userDir + "\Old")

        dstXML.AFC = srcXML.AFC
        dstXML.SN = srcXML.SN
        dstXML.Spectrum = srcXML.Spectrum
        dstXML.Power = srcXML.Power
        dstXML.Filter = srcXML.Filter
        dstXML.Frequency = srcXML.Frequency
        dstXML.Mode = srcXML.Mode
        dstXML.WFGain = srcXML.WFGain
        dstXML.PlaybackSpeed = srcXML.PlaybackSpeed
        dstXML.FFTColor = srcXML.FFTColor
        dstXML.SquelchLevel = srcXML.SquelchLevel
        dstXML.SampleFrequency = srcXML.SampleFrequency
        dstXML.TXOffset = srcXML.TXOffset
        dstXML.Save()
    End Sub
End Module
