Imports Downloader

Namespace Windows.Net

    ''' <summary>
    ''' The state of an upload after one chunk. The values are copied in when the event is raised.
    ''' Sizes and times are rounded to whole units, like Downloader.DownloadProgressChangedEventArgs.
    ''' </summary>
    Public Class UploadProgressChangedEventArgs
        Inherits System.EventArgs

        Private _BytesUploaded As Long
        Private _TotalBytes As Long
        Private _ElapsedMilliseconds As Long

        Public Sub New(BytesUploaded As Long, TotalBytes As Long, ElapsedMilliseconds As Long)
            _BytesUploaded = BytesUploaded
            _TotalBytes = TotalBytes
            _ElapsedMilliseconds = ElapsedMilliseconds
        End Sub

        ''' <summary>
        ''' The progress in percent with one decimal, for example 42.7.
        ''' </summary>
        Public ReadOnly Property Percentage As Double
            Get
                If _TotalBytes <= 0 Then Return 0
                Return Math.Round(_BytesUploaded / _TotalBytes * 100, 1)
            End Get
        End Property

        ''' <summary>
        ''' The speed so far in KB/s; 0 before any time has passed.
        ''' </summary>
        Public ReadOnly Property UploadSpeed As Integer
            Get
                Return CInt(Math.Round(BytesPerSecond / 1024))
            End Get
        End Property

        Public ReadOnly Property BytesUploaded(unit As SizeUnit) As Long
            Get
                Return ToUnit(_BytesUploaded, unit)
            End Get
        End Property

        Public ReadOnly Property TotalBytes(unit As SizeUnit) As Long
            Get
                Return ToUnit(_TotalBytes, unit)
            End Get
        End Property

        ''' <summary>
        ''' The bytes still to send at the speed so far; 0 while no speed is known yet.
        ''' </summary>
        Public ReadOnly Property RemainingTime(unit As TimeUnit) As Long
            Get
                If BytesPerSecond <= 0 Then Return 0
                Dim Seconds As Double = (_TotalBytes - _BytesUploaded) / BytesPerSecond
                Select Case unit
                    Case TimeUnit.Seconds : Return CLng(Math.Round(Seconds))
                    Case TimeUnit.Minutes : Return CLng(Math.Round(Seconds / 60))
                    Case TimeUnit.Hours : Return CLng(Math.Round(Seconds / 60 / 60))
                    Case TimeUnit.Days : Return CLng(Math.Round(Seconds / 60 / 60 / 24))
                End Select
                Return 0
            End Get
        End Property

        Private ReadOnly Property BytesPerSecond As Double
            Get
                If _ElapsedMilliseconds <= 0 Then Return 0
                Return _BytesUploaded / (_ElapsedMilliseconds / 1000)
            End Get
        End Property

        Private Shared Function ToUnit(bytes As Long, unit As SizeUnit) As Long
            Select Case unit
                Case SizeUnit.Bytes : Return bytes
                Case SizeUnit.Kilobytes : Return CLng(Math.Round(bytes / 1024))
                Case SizeUnit.Megabytes : Return CLng(Math.Round(bytes / 1024 / 1024))
                Case SizeUnit.Gigabytes : Return CLng(Math.Round(bytes / 1024 / 1024 / 1024))
            End Select
            Return 0
        End Function

    End Class

End Namespace
