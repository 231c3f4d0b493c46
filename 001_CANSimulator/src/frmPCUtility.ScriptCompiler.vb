' Holds four-slot trace tables with matching index counters and app-wide flags, and compiles
' Visual Basic source text in memory into a runnable ISCript object.
Imports myRichtext
Imports System.IO.Ports
Imports System.Threading
Imports CANCtrl
Imports System
Imports AGauge
Imports VirtualSerialPort
Imports System.CodeDom.Compiler

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    Public Shared MyAllFixedTraceDataCANID_order(3)(,) As ULong
    Public Shared MyFixedTraceDataNoProtocol(3)(,) As UInteger
    Public Shared index4MyFixedTraceDataNoProtocol As Integer() = New Integer(3) {0, 0, 0, 0}
    Public Shared MyFixedTraceDataJ1939(3)(,) As UInteger
    Public Shared index4MyFixedTraceDataJ1939 As Integer() = New Integer(3) {0, 0, 0, 0}
    Public Shared MyFixedTraceDataCANOpen(3)(,) As UInteger
    Public Shared index4MyFixedTraceDataCANOpen As Integer() = New Integer(3) {0, 0, 0, 0}
    Public Shared IamCloseingApp As Boolean = False
    Public Shared Main_Start_caused_Pause_Display As Boolean = False
    Public Shared online As Boolean = False
    ''' <summary>
    ''' ClassName must be the script type's full name. If no such type exists, CreateInstance
    ''' returns Nothing, so the caller gets Nothing.
    ''' </summary>
    Function GenerateScript(ByVal code As String, ByVal ClassName As String) As ISCript
        Using vbc As New VBCodeProvider
            Dim CompilerParams = New CodeDom.Compiler.CompilerParameters
            CompilerParams.GenerateInMemory = True
            ' Referencing the running executable lets the script implement ISCript and use this
            ' program's types.
            CompilerParams.ReferencedAssemblies.Add(System.Reflection.Assembly.GetExecutingAssembly.Location)

            ' This namespace is prepended as an Imports line, so the script can name ISCript
            ' without qualifying it.
            Dim [nameSpace] As String = GetType(ISCript).Namespace

            Dim results = vbc.CompileAssemblyFromSource(CompilerParams,
               "Imports " & [nameSpace] & Environment.NewLine &
               code)

            ' Any compile error stops here, before CompiledAssembly is read.
            If results.Errors.HasErrors Then
                Throw New Exception("Failed to compile script")
            End If

            Return CType(results.CompiledAssembly.CreateInstance(ClassName), ISCript)
        End Using
    End Function
End Class
