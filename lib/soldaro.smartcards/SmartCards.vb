' Stand-in for PC/SC smart-card readers (winscard), which this machine has none of: a reader is a
' folder under the one the SmartCardFolder setting names (default "smartcards" beside the program),
' and a card on it is the file "card.bin" there, holding the card's memory, with its ATR as hex text
' in "card.atr". The card logic (MIFARE keys and sectors, SLE4442 PIN) works on that memory.
Imports System.Configuration
Imports System.IO
Imports System.Threading

Namespace soldaro.smartcards
    Public Class SmartReader
        Private c_timer As Timer
        Private c_present As Boolean

        Public ReadOnly Property Name As String

        Public Event CardInserted(reader As SmartReader, atr As Byte())
        Public Event CardReplaced()

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Private Shared ReadOnly Property Root As String
            Get
                Dim f = ConfigurationManager.AppSettings("SmartCardFolder")
                Return If(String.IsNullOrEmpty(f), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "smartcards"), f)
            End Get
        End Property

        Friend ReadOnly Property CardFile As String
            Get
                Return Path.Combine(Root, Name, "card.bin")
            End Get
        End Property

        Public Shared Function ListDevices() As String()
            Return Directory.GetDirectories(Root).Select(Function(d) Path.GetFileName(d)).ToArray()
        End Function

        ''' <summary>Watches the reader: CardInserted when a card comes, CardReplaced when it goes.</summary>
        Public Sub StartMonitoring()
            c_present = False
            c_timer = New Timer(AddressOf Poll, Nothing, 0, 500)
        End Sub

        Public Sub StopMonitoring()
            If c_timer IsNot Nothing Then c_timer.Dispose()
            c_timer = Nothing
        End Sub

        Private Sub Poll(state As Object)
            Dim present = File.Exists(CardFile)
            If present = c_present Then Return
            c_present = present
            If present Then
                Dim atrFile = Path.Combine(Root, Name, "card.atr")
                Dim hex = If(File.Exists(atrFile), File.ReadAllText(atrFile).Trim(), "")
                Dim atr = Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
                RaiseEvent CardInserted(Me, atr)
            Else
                RaiseEvent CardReplaced()
            End If
        End Sub
    End Class

    ''' <summary>A card on a reader: its memory image, read on Connect and written back on each change.</summary>
    Public MustInherit Class SmartCard
        Protected ReadOnly Reader As SmartReader
        Protected Memory As Byte()

        Protected Sub New(reader As SmartReader)
            Me.Reader = reader
        End Sub

        Protected MustOverride ReadOnly Property Size As Integer

        Public Function Connect() As Boolean
            Try
                Memory = File.ReadAllBytes(Reader.CardFile)
            Catch ex As IOException
                Memory = Nothing
            End Try
            If Memory IsNot Nothing AndAlso Memory.Length <> Size Then Memory = Nothing
            Return Memory IsNot Nothing
        End Function

        Public Sub Disconnect()
            Memory = Nothing
        End Sub

        Protected Function Store(offset As Integer, data As Byte(), length As Integer) As Boolean
            If Memory Is Nothing AndAlso Not Connect() Then Return False
            Array.Clear(Memory, offset, length)
            Array.Copy(data, 0, Memory, offset, Math.Min(length, data.Length))
            Try
                File.WriteAllBytes(Reader.CardFile, Memory)
                Return True
            Catch ex As IOException
                Return False
            End Try
        End Function
    End Class

    ''' <summary>MIFARE Classic 1K: 16 sectors of 4 blocks of 16 bytes; each sector's last block holds key A, access bits, key B.</summary>
    Public Class SmartCardMIFARE
        Inherits SmartCard
        Public Enum KEY_TYPE
            KEY_A
            KEY_B
        End Enum

        Private ReadOnly c_keys(1)() As Byte
        Private c_sector As Integer = -1

        Public Sub New(reader As SmartReader)
            MyBase.New(reader)
        End Sub

        Protected Overrides ReadOnly Property Size As Integer = 1024

        Public Sub StartTransaction()
            c_sector = -1
        End Sub

        Public Sub EndTransaction()
            c_sector = -1
        End Sub

        ''' <summary>Puts a 6-byte key, given as 12 hex digits, in the reader's slot 0 or 1.</summary>
        Public Function LoadKey(slot As Integer, key As String) As Boolean
            If slot < 0 OrElse slot > 1 OrElse key Is Nothing OrElse Not Text.RegularExpressions.Regex.IsMatch(key, "^[0-9A-Fa-f]{12}$") Then Return False
            c_keys(slot) = Enumerable.Range(0, 6).Select(Function(i) Convert.ToByte(key.Substring(i * 2, 2), 16)).ToArray()
            Return True
        End Function

        ''' <summary>Opens the block's sector when the key in the slot matches the sector's key.</summary>
        Public Function Authentificate(block As Integer, type As KEY_TYPE, slot As Integer) As Boolean
            c_sector = -1
            If Memory Is Nothing OrElse block < 0 OrElse block > 63 OrElse slot < 0 OrElse slot > 1 OrElse c_keys(slot) Is Nothing Then Return False
            Dim trailer = (block \ 4) * 4 * 16 + 48 + If(type = KEY_TYPE.KEY_A, 0, 10)
            If Not Memory.Skip(trailer).Take(6).SequenceEqual(c_keys(slot)) Then Return False
            c_sector = block \ 4
            Return True
        End Function

        Private Function Open(block As Integer) As Boolean
            Return Memory IsNot Nothing AndAlso block >= 0 AndAlso block < 64 AndAlso block \ 4 = c_sector
        End Function

        Public Function ReadBinary(block As Integer) As Byte()
            If Not Open(block) Then Return Nothing
            Return Memory.Skip(block * 16).Take(16).ToArray()
        End Function

        Public Function ReadText(block As Integer) As String
            Dim b = ReadBinary(block)
            Return If(b Is Nothing, "", Text.Encoding.Default.GetString(b).TrimEnd(ChrW(0), " "c))
        End Function

        ''' <summary>Writes up to 16 bytes, zero-padded, to a data block of the open sector.</summary>
        Public Function WriteBinary(block As Integer, data As Byte()) As Boolean
            If Not Open(block) OrElse block Mod 4 = 3 OrElse block = 0 OrElse data.Length > 16 Then Return False
            Return Store(block * 16, data, 16)
        End Function

        ''' <summary>Sets key A of a sector whose key has been checked.</summary>
        Public Function SetKeyA(sector As Integer, key As Byte()) As Boolean
            If Memory Is Nothing OrElse sector <> c_sector OrElse key.Length <> 6 Then Return False
            Return Store(sector * 64 + 48, key, 6)
        End Function
    End Class

    ''' <summary>SLE4442: 256 bytes of memory, then the error counter and the 3-byte PIN (PSC).</summary>
    Public Class SmartCardSLE4442
        Inherits SmartCard
        Private c_unlocked As Boolean

        Public Sub New(reader As SmartReader)
            MyBase.New(reader)
        End Sub

        Protected Overrides ReadOnly Property Size As Integer = 260

        ''' <summary>Each wrong PIN uses one of three tries; with none left the card stays locked.</summary>
        Public Function PIN(code As Byte()) As Boolean
            c_unlocked = False
            If Memory Is Nothing AndAlso Not Connect() Then Return False
            Dim tries = Memory(256)
            If tries = 0 Then Return False
            c_unlocked = Memory.Skip(257).Take(3).SequenceEqual(code)
            Return Store(256, {If(c_unlocked, CByte(3), CByte(tries - 1))}, 1) AndAlso c_unlocked
        End Function

        Public Function Write(address As Integer, data As Byte()) As Boolean
            If Not c_unlocked OrElse address < 32 OrElse address + data.Length > 256 Then Return False
            Return Store(address, data, data.Length)
        End Function
    End Class
End Namespace
