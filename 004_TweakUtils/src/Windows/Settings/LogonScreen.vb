Imports System.Drawing.Imaging
Imports System.IO
Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' The Windows logon screen: Ctrl+Alt+Del requirement, logon message, button style and background.
    ''' </summary>
    Public Class LogonScreen
        Private Const Winlogon As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"
        Private Const PoliciesSystem As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System"
        Private Const LogonUI As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Authentication\LogonUI"
        ''' <summary>
        ''' LogonUI takes an OEM background only as a JPEG of at most 256 KB.
        ''' </summary>
        Private Const MaxBackgroundSize As Integer = 256 * 1024

        ''' <summary>
        ''' True: the user has to press Ctrl+Alt+Del before signing in (Winlogon DisableCAD = 0).
        ''' </summary>
        Public WriteOnly Property UseStrgAltEntf As Boolean
            Set(value As Boolean)
                RegistryTweak.SetFlag(Registry.LocalMachine, Winlogon, "DisableCAD", Not value)
            End Set
        End Property
        ''' <summary>
        ''' The notice shown before the sign-in; an empty title and text show none.
        ''' </summary>
        Public WriteOnly Property Message As Global.Windows.Message
            Set(value As Global.Windows.Message)
                RegistryTweak.SetValue(Registry.LocalMachine, PoliciesSystem, "legalnoticecaption", value.Title, RegistryValueKind.String)
                RegistryTweak.SetValue(Registry.LocalMachine, PoliciesSystem, "legalnoticetext", value.Message, RegistryValueKind.String)
            End Set
        End Property
        ''' <summary>
        ''' Text shadows and button style of the logon screen (LogonUI ButtonSet).
        ''' </summary>
        Public WriteOnly Property ShadeStyle As Global.Windows.Shades
            Set(value As Global.Windows.Shades)
                RegistryTweak.SetValue(Registry.LocalMachine, LogonUI, "ButtonSet", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' The file LogonUI shows as OEM background: %windir%\System32\oobe\info\backgrounds\backgroundDefault.jpg.
        ''' </summary>
        Private Shared Function BackgroundFile() As String
            Dim windir = Environment.GetEnvironmentVariable("windir")
            If String.IsNullOrEmpty(windir) Then windir = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
            If String.IsNullOrEmpty(windir) Then Throw New DirectoryNotFoundException("Der Windows-Ordner (%windir%) wurde nicht gefunden.")
            Return Path.Combine(windir, "System32", "oobe", "info", "backgrounds", "backgroundDefault.jpg")
        End Function
        ''' <summary>
        ''' Makes the picture the logon background: it is saved as JPEG in the place LogonUI reads, with the quality
        ''' lowered until it fits 256 KB, and the OEM background is switched on.
        ''' </summary>
        Public Shared Sub ApplyBackground(imagePath As String)
            Dim target = BackgroundFile()
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            Dim jpeg = ImageCodecInfo.GetImageEncoders().First(Function(codec) codec.FormatID = ImageFormat.Jpeg.Guid)
            Dim encoded As MemoryStream = Nothing
            Using picture = Image.FromFile(imagePath), parameters As New EncoderParameters(1)
                For quality = 90 To 10 Step -10
                    parameters.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(quality))
                    encoded = New MemoryStream
                    picture.Save(encoded, jpeg, parameters)
                    If encoded.Length <= MaxBackgroundSize Then Exit For
                Next
            End Using
            ' A refused picture leaves the background in use and its registry value as they are.
            If encoded.Length > MaxBackgroundSize Then
                Throw New IOException("Das Bild ist auch in geringer Qualität größer als 256 KB und kann nicht als Anmeldebildschirm verwendet werden.")
            End If
            File.WriteAllBytes(target, encoded.ToArray())
            RegistryTweak.SetFlag(Registry.LocalMachine, LogonUI & "\Background", "OEMBackground", True)
        End Sub
        ''' <summary>
        ''' Brings back the Windows logon background: the OEM background is switched off and its file removed.
        ''' </summary>
        Public Shared Sub RestoreDefaultBackground()
            RegistryTweak.SetFlag(Registry.LocalMachine, LogonUI & "\Background", "OEMBackground", False)
            If File.Exists(BackgroundFile()) Then File.Delete(BackgroundFile())
        End Sub
    End Class
End Namespace
