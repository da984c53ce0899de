Namespace Windows.Information
    ''' <summary>
    ''' The memory in MB, as My.Computer.Info reports it.
    ''' </summary>
    Public Class RAM
        Private Const Megabyte As ULong = 1024UL * 1024UL

        ''' <summary>
        ''' The physical memory in MB: InfoType.Free the part not in use, every other type the total.
        ''' </summary>
        Public Function PhysicalRAM(type As InfoType) As Long
            If type = InfoType.Free Then Return CLng(My.Computer.Info.AvailablePhysicalMemory \ Megabyte)
            Return CLng(My.Computer.Info.TotalPhysicalMemory \ Megabyte)
        End Function
        ''' <summary>
        ''' The physical memory in use, in MB.
        ''' </summary>
        Public ReadOnly Property UsedRAM As Long
            Get
                Return PhysicalRAM(InfoType.Normal) - PhysicalRAM(InfoType.Free)
            End Get
        End Property
        ''' <summary>
        ''' The virtual memory in MB: InfoType.Free the part not in use, every other type the total.
        ''' </summary>
        Public Function VirtualRAM(type As InfoType) As Long
            If type = InfoType.Free Then Return CLng(My.Computer.Info.AvailableVirtualMemory \ Megabyte)
            Return CLng(My.Computer.Info.TotalVirtualMemory \ Megabyte)
        End Function
    End Class
End Namespace
