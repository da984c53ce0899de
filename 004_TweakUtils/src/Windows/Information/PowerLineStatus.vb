Namespace Windows
    ''' <summary>
    ''' Where the machine's power comes from, as Battery.PowerLineStatus reports it.
    ''' </summary>
    Public Enum PowerLineStatus
        ''' <summary>Netzbetrieb, der Akku wird aufgeladen</summary>
        Online
        ''' <summary>Netzbetrieb, der Akku wird nicht aufgeladen (voll oder kein Akku)</summary>
        Offline
        ''' <summary>Akkubetrieb</summary>
        Battery
    End Enum
End Namespace
