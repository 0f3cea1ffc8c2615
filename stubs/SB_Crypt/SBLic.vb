' Stand-in for the maker's licence library (SBLic). It computes a code for the disk that holds
' the drive from what Linux shows of the root file system; it checks and grants no licence.
Imports System.IO

Public Class SBLic
    ''' <summary>
    ''' Returns the disk's code as "XXXX-XXXX", read anew on every call. Drive letters name the
    ''' root file system here.
    ''' </summary>
    Public Function GetHDDSerial(ByVal drive As String) As String
        Dim identity As String = ""
        ' A mountinfo line: id parent major:minor root mountpoint options ... - fstype source superoptions
        For Each line As String In File.ReadAllLines("/proc/self/mountinfo")
            Dim fields() As String = line.Split(" "c)
            If fields.Length > 4 AndAlso fields(4) = "/" Then
                Dim tail() As String = line.Substring(line.IndexOf(" - ") + 3).Split(" "c)
                identity = fields(2) & " " & tail(0) & " " & tail(1)
            End If
        Next
        ' FNV-1a over the identity gives the eight hex digits of the code.
        Dim hash As UInteger = 2166136261UI
        For Each c As Char In identity
            hash = CUInt((CULng(hash Xor AscW(c)) * 16777619UL) And &HFFFFFFFFUL)
        Next
        Dim hex As String = hash.ToString("X8")
        Return hex.Substring(0, 4) & "-" & hex.Substring(4)
    End Function
End Class
