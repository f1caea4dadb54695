''' <summary>
''' Returns total physical memory in bytes from kernel32, preferring the extended query's 64-bit
''' count and falling back to the older 32-bit total if that query raises an error.
''' </summary>
Module modMemory
    Private Declare Sub GlobalMemoryStatus Lib "kernel32" _
    (ByRef lpBuffer As MEMORYSTATUS)
    Private Declare Sub GlobalMemoryStatusEx Lib "kernel32" _
    (ByRef lpBuffer As MEMORYSTATUSEX)
    Private Structure MEMORYSTATUS
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim dwTotalPhys As Integer
        Dim dwAvailPhys As Integer
        Dim dwTotalPageFile As Integer
        Dim dwAvailPageFile As Integer
        Dim dwTotalVirtual As Integer
        Dim dwAvailVirtual As Integer
    End Structure
    Private Structure MEMORYSTATUSEX
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim ullTotalPhys As INT64
        Dim ullAvailPhys As INT64
        Dim ullTotalPageFile As INT64
        Dim ullAvailPageFile As INT64
        Dim ullTotalVirtual As INT64
        Dim ullAvailVirtual As INT64
        Dim ullAvailExtendedVirtual As INT64
    End Structure
    ''' <summary>
    ''' Holds an unsigned 64-bit value as two signed 32-bit halves, low half first.
    ''' </summary>
    Private Structure INT64
        Dim wordLow As Integer
        Dim wordHigh As Integer
    End Structure

    Public Function totalRAM() As Double
        Dim rtn As Double
        Dim m As MEMORYSTATUS : m.dwLength = Len(m)
        GlobalMemoryStatus(m) : rtn = m.dwTotalPhys
        ' Any error in the extended query jumps to keepOlderTotal, keeping the older total.
        On Error GoTo keepOlderTotal : Dim m2 As MEMORYSTATUSEX
        m2.dwLength = Len(m2) : GlobalMemoryStatusEx(m2)
        ' The signed low half reads negative when its top bit is set; adding 2^32 restores it, so
        ' -1 becomes 4294967295.
        rtn = m2.ullTotalPhys.wordLow : If rtn < 0 Then rtn += 4294967296.0#
        ' Each high-half unit is 2^32 bytes, so wordHigh 1 with wordLow 0 gives 4294967296.
        Return rtn + m2.ullTotalPhys.wordHigh * 4.0# * 1024 * 1024 * 1024
keepOlderTotal: Return rtn
    End Function
End Module
