' A duration measured from a start moment, less the milliseconds removed from it.
Public Class Time

    Private startDt As DateTime
    Private removedMs As Double
    Public duration As Double 'Milliseconds measured at the last set_end_dt

    Public Sub New()
        reset()
    End Sub

    Public Sub set_start_dt()
        startDt = DateTime.UtcNow
    End Sub

    Public Sub set_end_dt()
        duration = (DateTime.UtcNow - startDt).TotalMilliseconds - removedMs
    End Sub

    Public Sub set_remove_duration_ms(ByVal ms As Double)
        removedMs = removedMs + ms
    End Sub

    Public Sub reset()
        set_start_dt()
        removedMs = 0
        duration = 0
    End Sub

    ' "mm:ss:cc", always eight characters: Undo takes the last eight characters of an entry.
    Public Function time_to_str() As String
        Dim hundredths As Long = Int(duration / 10)
        Return String.Format("{0:00}:{1:00}:{2:00}", (hundredths \ 6000) Mod 100, (hundredths \ 100) Mod 60, hundredths Mod 100)
    End Function
End Class
