' Stand-ins for the motion controller's libraries (PmacSDK, PmacControls), which can't be had here:
' only the members that 001 uses. The controller itself is a device and gets a plain stand-in: its
' variables live in the text file that the environment variable PMAC_VARIABLES names, lines
' NAME=value such as ADC(0)=-100, read again at every call.
Imports System.IO

Namespace PmacSDK

    ''' <summary>A controller on Ethernet: commands and variables.</summary>
    Public Interface IEthPmacDevice
        ''' <summary>Sends a command; an assignment's value is then in ResponseInt.</summary>
        Sub GetResponse(command As String)
        ReadOnly Property ResponseInt As Integer
        Function GetVariableInt(name As String) As Integer
    End Interface

    ''' <summary>The controller's plain stand-in over the variables file.</summary>
    Friend Class EthPmacDevice
        Implements IEthPmacDevice

        Private m_Response As Integer

        Private Shared ReadOnly Property FilePath As String
            Get
                Return Environment.GetEnvironmentVariable("PMAC_VARIABLES")
            End Get
        End Property

        Private Shared Function Lines() As List(Of String)
            Return If(File.Exists(FilePath), File.ReadAllLines(FilePath).ToList(), New List(Of String))
        End Function

        Public Function GetVariableInt(name As String) As Integer Implements IEthPmacDevice.GetVariableInt
            For Each line As String In Lines()
                Dim eq As Integer = line.IndexOf("="c)
                If eq > 0 AndAlso line.Substring(0, eq).Trim() = name Then Return Integer.Parse(line.Substring(eq + 1).Trim())
            Next
            Return 0
        End Function

        ''' <summary>
        ''' "P1=ADC(0) C 12 R": P1 takes the value of ADC(0) (or of a number), which is stored in
        ''' the file and is the response; the words after it are left to the controller.
        ''' </summary>
        Public Sub GetResponse(command As String) Implements IEthPmacDevice.GetResponse
            Dim eq As Integer = command.IndexOf("="c)
            If eq <= 0 Then Return
            Dim target As String = command.Substring(0, eq).Trim()
            Dim source As String = command.Substring(eq + 1).Trim().Split(" "c)(0)
            Dim value As Integer
            If Not Integer.TryParse(source, value) Then value = GetVariableInt(source)
            Dim all As List(Of String) = Lines()
            Dim i As Integer = all.FindIndex(Function(l) l.Split("="c)(0).Trim() = target)
            If i < 0 Then all.Add(target & "=" & value) Else all(i) = target & "=" & value
            File.WriteAllLines(FilePath, all)
            m_Response = value
        End Sub

        Public ReadOnly Property ResponseInt As Integer Implements IEthPmacDevice.ResponseInt
            Get
                Return m_Response
            End Get
        End Property
    End Class

End Namespace

Namespace PmacControls

    ''' <summary>The controller's communication control; it hands out the device.</summary>
    Public Class PComPmac_Ctrl
        Public ReadOnly Property PmacDevice As PmacSDK.IEthPmacDevice = New PmacSDK.EthPmacDevice()
    End Class

End Namespace

Namespace PmacControls.IOControl

    ''' <summary>Lines added to it are kept and printed to standard output.</summary>
    Public Class TraceLogList
        Inherits System.Collections.ObjectModel.Collection(Of String)

        Protected Overrides Sub InsertItem(index As Integer, item As String)
            MyBase.InsertItem(index, item)
            Console.WriteLine(item)
        End Sub
    End Class

    ''' <summary>A tab control that comes with its own parameter tabs.</summary>
    Public Class AnalogIOControl
        Inherits System.Windows.Forms.TabControl

        Private ReadOnly m_ParamTabs As System.Windows.Forms.TabPage() = {New System.Windows.Forms.TabPage("Parameters")}

        Public ReadOnly Property TraceLog As New TraceLogList()

        Public Sub New()
            TabPages.AddRange(m_ParamTabs)
        End Sub

        Public Sub HideParamTabs()
            SelectedTab = TabPages.Cast(Of System.Windows.Forms.TabPage)().FirstOrDefault(Function(t) Not m_ParamTabs.Contains(t))
            For Each tab As System.Windows.Forms.TabPage In m_ParamTabs
                TabPages.Remove(tab)
            Next
        End Sub
    End Class

End Namespace
