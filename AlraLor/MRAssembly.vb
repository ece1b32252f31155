Imports System.IO

''' <summary>
''' Reflected metadata about one assembly. Path is stored in _AssemblyLocation.
''' </summary>
<Serializable()> _
Public Class MRAssembly

#Region "Properties"

    ''' <summary>
    ''' Starts as Nothing, and nothing in this class creates one, so callers must assign it before
    ''' reading through it.
    ''' </summary>
    Private _Binding As BindingInfoClass
    Public Property BindingInfo() As BindingInfoClass
        Get
            Return _Binding
        End Get
        Set(ByVal Value As BindingInfoClass)
            _Binding = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the caller's array and the getter returns that same array, so changing its
    ''' bytes outside changes this object's contents.
    ''' </summary>
    Private _AssemblyBLOB() As Byte
    Public Property AssemblyBLOB() As Byte()
        Get
            Return _AssemblyBLOB
        End Get
        Set(ByVal Value As Byte())
            _AssemblyBLOB = Value
        End Set
    End Property

    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Private _AssemblyLocation As String
    Public Property Path() As String
        Get
            Return _AssemblyLocation
        End Get
        Set(ByVal Value As String)
            _AssemblyLocation = Value
        End Set
    End Property

#End Region


#Region "Constructors"

    Sub New()

    End Sub

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Starts as an empty list, so MRTypes is never Nothing unless the setter is given Nothing; the
    ''' setter keeps the caller's list without copying it.
    ''' </summary>
    Private lstMRTypes As New List(Of MRType)
    Public Property MRTypes() As List(Of MRType)
        Get
            Return Me.lstMRTypes
        End Get
        Set(ByVal value As List(Of MRType))
            Me.lstMRTypes = value
        End Set
    End Property


    ''' <summary>
    ''' Reads the whole file and returns the bytes without setting AssemblyBLOB. A file over
    ''' Int32.MaxValue bytes fails in CInt.
    ''' </summary>
    Public Function GetAssemblyAsBlob(ByVal assemblyPath As String) As Byte()

        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        Try
            ' The reader is used only for its BaseStream, so the bytes are read raw and no text
            ' decoding is applied.
            sr = New StreamReader(assemblyPath)

            ' The buffer is sized from the stream's length at open time; for example, a 10-byte
            ' file gives indices 0 to 9, and an empty file gives an empty array, so the loop never
            ' runs.
            Dim filebytes As Byte() = New Byte(CInt(sr.BaseStream.Length) - 1) {}
            Dim total As Integer = 0
            Do While total < filebytes.Length
                ' Read may return fewer bytes than asked for, so each call fills from offset
                ' total, and the loop repeats until the buffer is full.
                Dim n As Integer = sr.BaseStream.Read(filebytes, total, filebytes.Length - total)
                ' A zero return means end of stream; if the file ended early, the bytes not yet
                ' filled stay zero.
                If n = 0 Then Exit Do
                total += n
            Loop
            Return filebytes
        Catch ex As Exception
            ' Only the message is carried over, so callers see a plain Exception without the
            ' original type or stack trace.
            Dim s As String = String.Format("Error reading assembly as BLOB. {0}", ex.Message)
            Throw New Exception(s)
        Finally
            ' Closing the reader also closes its underlying file stream.
            If sr IsNot Nothing Then sr.Close()
        End Try
    End Function


#End Region

End Class
