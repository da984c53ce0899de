Namespace Windows
    ''' <summary>
    ''' A message with a title, such as the notice the logon screen shows before the sign-in.
    ''' </summary>
    Public Class Message
        Public Property Title As String
        Public Property Message As String
    End Class

    ''' <summary>
    ''' The text and button styles of the logon screen, in the order of Windows' LogonUI ButtonSet values 0 to 2.
    ''' </summary>
    Public Enum Shades
        ''' <summary>Heller Text, dunkle Buttons</summary>
        Shade1 = 0
        ''' <summary>Dunkler Text, helle Buttons</summary>
        Shade2 = 1
        ''' <summary>Keine Schatten unter den Texten, durchsichtige Buttons</summary>
        Shade3 = 2
    End Enum

    ''' <summary>
    ''' Access to the command prompt, in the order of the values of Windows' DisableCMD policy.
    ''' </summary>
    Public Enum CMDAccess
        ''' <summary>Eingabeaufforderung und Batchdateien erlaubt</summary>
        AllAccess = 0
        ''' <summary>Eingabeaufforderung und Batchdateien gesperrt</summary>
        NoAccess = 1
        ''' <summary>Eingabeaufforderung gesperrt, Batchdateien erlaubt</summary>
        ScriptsOnly = 2
    End Enum

    ''' <summary>
    ''' The window border widths as Windows keeps them in WindowMetrics: -15 times the width in pixels.
    ''' </summary>
    Public Structure WindowBorder
        Public BorderWidth As Integer
        Public PaddedBorderWidth As Integer
    End Structure
End Namespace
