Namespace lordetra.services

    ''' <summary>
    ''' A division of the running program (read through its own soldaro.pos.Devision, which this
    ''' library sits below), typed by its otdType code.
    ''' </summary>
    Public Class Devision
        Public Enum DevisionType
            Store = 0
            Salon = 1
            Technical = 2
            Service = 3
        End Enum

        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Type As DevisionType

        Public Sub New(id As Integer)
            Me.ID = id
            Dim t = AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetType("soldaro.pos.Devision")).FirstOrDefault(Function(x) x IsNot Nothing)
            If t Is Nothing Then Throw New InvalidOperationException("soldaro.pos не загружен")
            Type = CType(CInt(CallByName(Activator.CreateInstance(t, id, Nothing), "Type", CallType.Get)), DevisionType)
        End Sub
    End Class

    Public NotInheritable Class HashCode
        Private Sub New()
        End Sub

        ''' <summary>
        ''' String.GetHashCode as a 32-bit .NET Framework process computes it, whatever the process
        ''' it runs in: keys made by 32-bit clients stay comparable.
        ''' </summary>
        Public Shared Function GetHashCode32(src As String) As Integer
            Dim c(src.Length + 1) As Integer
            For i = 0 To src.Length - 1
                c(i) = AscW(src(i))
            Next
            Dim h1 As Integer = (5381 << 16) + 5381, h2 As Integer = h1
            Dim n = src.Length, p = 0
            Do While n > 2
                h1 = ((h1 << 5) + h1 + (h1 >> 27)) Xor (c(p) Or c(p + 1) << 16)
                h2 = ((h2 << 5) + h2 + (h2 >> 27)) Xor (c(p + 2) Or c(p + 3) << 16)
                p += 4 : n -= 4
            Loop
            If n > 0 Then h1 = ((h1 << 5) + h1 + (h1 >> 27)) Xor (c(p) Or c(p + 1) << 16)
            Return h1 + h2 * 1566083941
        End Function
    End Class

End Namespace
