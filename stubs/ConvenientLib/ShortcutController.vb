' Stand-in for ConvenientLib.Common.Utils.ShortcutController: reads and rewrites the target path of a Windows shortcut (.lnk, Shell Link format).
Imports System.IO
Imports System.Text

Namespace Global.ConvenientLib.Common.Utils

    Public Class ShortcutController
        Implements IDisposable

        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const HasName As Integer = &H4
        Private Const HasRelativePath As Integer = &H8
        Private Const HasWorkingDir As Integer = &H10
        Private Const HasArguments As Integer = &H20
        Private Const HasIconLocation As Integer = &H40
        Private Const IsUnicode As Integer = &H80

        Private ReadOnly _linkFile As String
        Private _header As Byte()
        Private _name As String
        Private _workingDir As String
        Private _arguments As String
        Private _iconLocation As String

        ''' <summary>바로가기의 대상 경로</summary>
        Public Property TargetPath As String

        ''' <summary>바로가기 파일(.lnk)을 연다. 파일이 없거나 읽을 수 없으면 TargetPath 는 "".</summary>
        Public Sub New(ByVal linkFile As String)
            _linkFile = linkFile
            TargetPath = ""
            Try
                If File.Exists(linkFile) Then Parse(File.ReadAllBytes(linkFile))
            Catch
                TargetPath = ""
            End Try
        End Sub

        Private Sub Parse(ByVal b As Byte())
            If b.Length < &H4C OrElse BitConverter.ToInt32(b, 0) <> &H4C Then Return
            _header = New Byte(&H4B) {}
            Array.Copy(b, _header, &H4C)
            Dim flags As Integer = BitConverter.ToInt32(b, &H14)
            Dim pos As Integer = &H4C
            If (flags And HasLinkTargetIDList) <> 0 Then
                pos += 2 + BitConverter.ToUInt16(b, pos)
            End If
            Dim localPath As String = ""
            If (flags And HasLinkInfo) <> 0 Then
                Dim infoSize As Integer = BitConverter.ToInt32(b, pos)
                Dim headerSize As Integer = BitConverter.ToInt32(b, pos + 4)
                Dim infoFlags As Integer = BitConverter.ToInt32(b, pos + 8)
                If (infoFlags And 1) <> 0 Then
                    Dim suffix As String = ReadAnsiZ(b, pos + BitConverter.ToInt32(b, pos + 24))
                    If headerSize >= &H24 Then
                        localPath = ReadUnicodeZ(b, pos + BitConverter.ToInt32(b, pos + 28))
                        Dim uSuffixOff As Integer = BitConverter.ToInt32(b, pos + 32)
                        If uSuffixOff > 0 Then suffix = ReadUnicodeZ(b, pos + uSuffixOff)
                    Else
                        localPath = ReadAnsiZ(b, pos + BitConverter.ToInt32(b, pos + 16))
                    End If
                    localPath &= suffix
                End If
                pos += infoSize
            End If
            Dim uni As Boolean = (flags And IsUnicode) <> 0
            Dim relPath As String = ""
            If (flags And HasName) <> 0 Then _name = ReadCounted(b, pos, uni)
            If (flags And HasRelativePath) <> 0 Then relPath = ReadCounted(b, pos, uni)
            If (flags And HasWorkingDir) <> 0 Then _workingDir = ReadCounted(b, pos, uni)
            If (flags And HasArguments) <> 0 Then _arguments = ReadCounted(b, pos, uni)
            If (flags And HasIconLocation) <> 0 Then _iconLocation = ReadCounted(b, pos, uni)

            If localPath <> "" Then
                TargetPath = localPath
            ElseIf relPath <> "" Then
                TargetPath = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(_linkFile)), relPath))
            End If
        End Sub

        Private Shared Function ReadAnsiZ(ByVal b As Byte(), ByVal start As Integer) As String
            Dim e As Integer = start
            While e < b.Length AndAlso b(e) <> 0 : e += 1 : End While
            Return Encoding.GetEncoding(949).GetString(b, start, e - start)
        End Function

        Private Shared Function ReadUnicodeZ(ByVal b As Byte(), ByVal start As Integer) As String
            Dim e As Integer = start
            While e + 1 < b.Length AndAlso (b(e) <> 0 OrElse b(e + 1) <> 0) : e += 2 : End While
            Return Encoding.Unicode.GetString(b, start, e - start)
        End Function

        Private Shared Function ReadCounted(ByVal b As Byte(), ByRef pos As Integer, ByVal uni As Boolean) As String
            Dim n As Integer = BitConverter.ToUInt16(b, pos)
            pos += 2
            Dim s As String
            If uni Then
                s = Encoding.Unicode.GetString(b, pos, n * 2) : pos += n * 2
            Else
                s = Encoding.GetEncoding(949).GetString(b, pos, n) : pos += n
            End If
            Return s
        End Function

        ''' <summary>
        ''' TargetPath 로 바로가기 파일을 다시 쓴다. 이름, 인수, 아이콘은 그대로 두고,
        ''' 작업 폴더는 대상의 폴더로 맞춘다 (항목 ID 목록과 추가 데이터는 새 경로와 맞지 않으므로 뺀다).
        ''' </summary>
        Public Sub Save()
            Dim target As String = If(TargetPath, "")
            Dim header As Byte() = If(_header, NewHeader())
            _workingDir = Path.GetDirectoryName(target)

            Dim flags As Integer = HasLinkInfo Or IsUnicode Or HasWorkingDir
            If Not String.IsNullOrEmpty(_name) Then flags = flags Or HasName
            If Not String.IsNullOrEmpty(_arguments) Then flags = flags Or HasArguments
            If Not String.IsNullOrEmpty(_iconLocation) Then flags = flags Or HasIconLocation
            Array.Copy(BitConverter.GetBytes(flags), 0, header, &H14, 4)

            Using ms As New MemoryStream(), w As New BinaryWriter(ms)
                w.Write(header)
                ' LinkInfo: 헤더(0x24) + VolumeID + LocalBasePath(ANSI) + CommonPathSuffix + LocalBasePathUnicode + CommonPathSuffixUnicode
                Dim ansi As Byte() = Encoding.GetEncoding(949).GetBytes(target & ChrW(0))
                Dim uni As Byte() = Encoding.Unicode.GetBytes(target & ChrW(0))
                Dim volume As Byte() = New Byte(16) {}      ' VolumeIDSize, DriveType(3=고정), Serial, LabelOffset(16), "" 
                Array.Copy(BitConverter.GetBytes(17), 0, volume, 0, 4)
                Array.Copy(BitConverter.GetBytes(3), 0, volume, 4, 4)
                Array.Copy(BitConverter.GetBytes(16), 0, volume, 12, 4)
                Dim volOff As Integer = &H24
                Dim baseOff As Integer = volOff + volume.Length
                Dim suffixOff As Integer = baseOff + ansi.Length
                Dim uBaseOff As Integer = suffixOff + 1
                Dim uSuffixOff As Integer = uBaseOff + uni.Length
                Dim size As Integer = uSuffixOff + 2
                For Each v As Integer In {size, &H24, 1, volOff, baseOff, 0, suffixOff, uBaseOff, uSuffixOff}
                    w.Write(v)
                Next
                w.Write(volume)
                w.Write(ansi)
                w.Write(CByte(0))
                w.Write(uni)
                w.Write(CShort(0))
                For Each s As String In {_name, _workingDir, _arguments, _iconLocation}
                    If Not String.IsNullOrEmpty(s) Then
                        w.Write(CUShort(s.Length))
                        w.Write(Encoding.Unicode.GetBytes(s))
                    End If
                Next
                w.Write(0)     ' TerminalBlock
                w.Flush()
                File.WriteAllBytes(_linkFile, ms.ToArray())
            End Using
        End Sub

        Private Shared Function NewHeader() As Byte()
            Dim h As Byte() = New Byte(&H4B) {}
            Array.Copy(BitConverter.GetBytes(&H4C), 0, h, 0, 4)
            Array.Copy(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray(), 0, h, 4, 16)
            Array.Copy(BitConverter.GetBytes(1), 0, h, &H3C, 4)   ' ShowCommand = SW_SHOWNORMAL
            Return h
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _header = Nothing
        End Sub

    End Class

End Namespace
