' Stand-in for Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager (Windows API Code Pack), which NuGet does not
' serve for Mono. There is no taskbar here: TaskbarManager only keeps the last progress state and value it was given.
Namespace Microsoft.WindowsAPICodePack.Taskbar

    Public Enum TaskbarProgressBarState
        NoProgress = 0
        Normal = 2
    End Enum

    Public Class TaskbarManager
        Private Shared ReadOnly _Instance As New TaskbarManager()

        Public Shared ReadOnly Property Instance As TaskbarManager
            Get
                Return _Instance
            End Get
        End Property

        Public ReadOnly Property ProgressState As TaskbarProgressBarState = TaskbarProgressBarState.NoProgress
        Public ReadOnly Property ProgressValue As Integer
        Public ReadOnly Property ProgressMaximum As Integer

        Public Sub SetProgressState(state As TaskbarProgressBarState)
            _ProgressState = state
        End Sub

        Public Sub SetProgressValue(currentValue As Integer, maximumValue As Integer)
            _ProgressValue = currentValue
            _ProgressMaximum = maximumValue
        End Sub
    End Class

End Namespace
