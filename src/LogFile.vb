' Rebuilds a text log beside the running assembly, writing a header and then timestamped lines
' about the OS, runtime, culture, folder and memory. The memory entry comes from ShowMemory, which
' has GlobalMemoryStatus fill a MEMORYSTATUS and formats its fields as text.
Imports System.text, System.io

Module LogFile

    Public Sub createlog()
        Dim apppath As String
        apppath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        ' The name starts with a backslash because it is joined straight onto the folder path,
        ' which GetDirectoryName returns without a trailing separator.
        Dim logfile As String = "\IconXT_log.txt"

        If File.Exists(apppath & logfile) Then
            ' If the old log cannot be deleted, the error is ignored and CreateText below still
            ' opens the file, overwriting it.
            Try

                File.Delete(apppath & logfile)

            Catch err As Exception
            End Try
        End If


        Dim log As StreamWriter = File.CreateText(apppath & logfile)
        '------------------------------------------------

        log.WriteLine("IconXT log File")
        log.WriteLine("-------------------")
        log.WriteLine("[" & DateTime.Now & "] " & Environment.OSVersion.Platform.ToString)
        log.WriteLine("[" & DateTime.Now & "] " & Environment.OSVersion.Version.ToString)
        log.WriteLine("[" & DateTime.Now & "] .NET Framework version : " & Environment.Version.ToString)
        log.WriteLine("[" & DateTime.Now & "] " & Globalization.CultureInfo.CurrentCulture.ToString)
        log.WriteLine("[" & DateTime.Now & "] " & apppath)
        ' ShowMemory returns several CRLF-ended lines, so only the first carries the timestamp,
        ' and WriteLine's own newline leaves a blank line after the entry.
        log.WriteLine("[" & DateTime.Now & "] " & ShowMemory())
        log.Flush()
        log.Close()

    End Sub

    Public Declare Function GetSystemMemoryDivision Lib "CoreDll.Dll" (ByRef lpdwStorePages As UInt32, ByRef ldpwRamPages As UInt32, ByRef ldpwPageSize As UInt32) As Integer

    Public Declare Function GlobalMemoryStatus Lib "CoreDll.Dll" (ByRef ms As MEMORYSTATUS) As Integer

    ''' <summary>
    ''' The field order and UInt32 widths give the layout that the native call fills.
    ''' </summary>
    Public Structure MEMORYSTATUS
        Public dwLength As UInt32
        Public dwMemoryLoad As UInt32
        Public dwTotalPhys As UInt32
        Public dwAvailPhys As UInt32
        Public dwTotalPageFile As UInt32
        Public dwAvailPageFile As UInt32
        Public dwTotalVirtual As UInt32
        Public dwAvailVirtual As UInt32
    End Structure

    Public Function ShowMemory() As String

        Dim dwStorePages As UInt32
        Dim dwRamPages As UInt32
        Dim dwPageSize As UInt32
        GetSystemMemoryDivision(dwStorePages, dwRamPages, dwPageSize)
        Dim mem As New MEMORYSTATUS

        GlobalMemoryStatus(mem)
        Dim stb As New System.Text.StringBuilder

        stb.Append("Memory Load: " & mem.dwMemoryLoad.ToString & " %" & vbCrLf)
        ' Byte counts become megabytes by dividing by 1048576 (1024 * 1024); for example,
        ' 536870912 bytes gives 512, and Math.Round rounds a tie to even.
        stb.Append("Total Physical: " & Math.Round(mem.dwTotalPhys / 1048576).ToString & " Mo" & vbCrLf)
        stb.Append("Avail Physical: " & Math.Round(mem.dwAvailPhys / 1048576).ToString & " Mo" & vbCrLf)
        stb.Append("Total Page File: " & Math.Round(mem.dwTotalPageFile / 1048576).ToString & " Mo" & vbCrLf)
        stb.Append("Avail Page File: " & Math.Round(mem.dwAvailPageFile / 1048576).ToString & " Mo" & vbCrLf)
        stb.Append("Total Virtual: " & Math.Round(mem.dwTotalVirtual / 1048576).ToString & " Mo" & vbCrLf)
        stb.Append("Avail Virtual: " & Math.Round(mem.dwAvailVirtual / 1048576).ToString & " Mo" & vbCrLf)
        Return stb.ToString

    End Function


End Module
