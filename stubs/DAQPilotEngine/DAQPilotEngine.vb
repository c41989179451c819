' Stand-in for the DAQPilotEngine component that each form holds. It sets up the task saved in the
' form's resources on the engine's object, forwards the forms' calls to that object and raises its
' events again for the forms. The engine's object is the stand-in DAQPilotAX.DAQPilotObject, used
' through DAQPILOTAXLib.DAQPilot.
Public Class DAQPilotEngine
    Inherits Component
    Implements ISupportInitialize

    Private ReadOnly engine As DAQPILOTAXLib.DAQPilot = New DAQPilotObject()

    Public Event DAQPilotError As EventHandler(Of DAQPilotErrorEventArgs)
    Public Event DataArrival As EventHandler(Of DAQPilotDataEventArgs)
    Public Event UpdateData As EventHandler(Of DAQPilotDataEventArgs)
    Public Event TimerInterrupt As EventHandler

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
        AddHandler engine.DAQPilotError, AddressOf OnDAQPilotError
        AddHandler engine.DataArrival, AddressOf OnDataArrival
        AddHandler engine.UpdateData, AddressOf OnUpdateData
        AddHandler engine.TimerInterrupt, AddressOf OnTimerInterrupt
    End Sub

    ''' <summary>
    ''' The task saved with the form; EndInit sets it up on the engine.
    ''' </summary>
    Public Property DAQPilotWizard As DAQPilotWizardProperty

    Public ReadOnly Property EnabledChNumList As Integer()
        Get
            Return engine.GetDProperty("EnabledChNumList")
        End Get
    End Property

    Public WriteOnly Property UnsignedToSigned As Boolean
        Set(ByVal value As Boolean)
            engine.SetDProperty("UnsignedToSigned", value)
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    ''' <summary>
    ''' Creates the saved sub-task, enables its channels and sets its other properties.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Dim settings = DAQPilotWizard.Settings
        engine.CreateTask([Enum].Parse(GetType(SubTask), settings("SubTask")), 0, 0)
        For Each channel In settings("Channels").Split(","c)
            engine.EnableSingleChannel(CInt(channel))
        Next
        For Each setting In settings
            If setting.Key <> "SubTask" AndAlso setting.Key <> "Channels" Then engine.SetDProperty(setting.Key, setting.Value)
        Next
    End Sub

    Public Function Config() As Integer
        Return engine.Config()
    End Function

    Public Function Start() As Integer
        Return engine.Start()
    End Function

    Public Function [Stop]() As Integer
        Return engine.Stop()
    End Function

    Public Function Read() As Object
        Return engine.Read()
    End Function

    Public Function Write(ByVal data As Object) As Integer
        Return engine.Write(data)
    End Function

    Public Sub ShowPropertyPage()
        engine.ShowPropertyPage()
    End Sub

    Public Function ShowInstantTestPanel(ByVal isModalDialog As Boolean, ByVal caption As String) As Boolean
        Return engine.ShowInstantTestPanel(isModalDialog, caption)
    End Function

    Private Sub OnDAQPilotError(ByVal errorCode As Integer, ByVal errorString As String)
        RaiseEvent DAQPilotError(Me, New DAQPilotErrorEventArgs(errorCode, errorString))
    End Sub

    Private Sub OnDataArrival(ByVal numberOfChannel As Integer, ByRef chNumList As Object, ByRef data As Object)
        RaiseEvent DataArrival(Me, New DAQPilotDataEventArgs(numberOfChannel, data))
    End Sub

    Private Sub OnUpdateData(ByVal numberOfChannel As Integer, ByRef chNumList As Object, ByRef data As Object)
        RaiseEvent UpdateData(Me, New DAQPilotDataEventArgs(numberOfChannel, data))
    End Sub

    Private Sub OnTimerInterrupt()
        RaiseEvent TimerInterrupt(Me, EventArgs.Empty)
    End Sub

    Public Class DAQPilotErrorEventArgs
        Inherits EventArgs

        Public ReadOnly ErrorCode As Integer
        Public ReadOnly ErrorString As String

        Public Sub New(ByVal errorCode As Integer, ByVal errorString As String)
            Me.ErrorCode = errorCode
            Me.ErrorString = errorString
        End Sub
    End Class

    ''' <summary>
    ''' Data is the engine's own buffer, interleaved by channel: what a handler writes into it is
    ''' what the engine gets.
    ''' </summary>
    Public Class DAQPilotDataEventArgs
        Inherits EventArgs

        Public ReadOnly NumberOfChannel As Integer
        Public ReadOnly Data As Object

        Public Sub New(ByVal numberOfChannel As Integer, ByVal data As Object)
            Me.NumberOfChannel = numberOfChannel
            Me.Data = data
        End Sub
    End Class
End Class

''' <summary>
''' The saved task, held in the form's resources as text such as
''' "SubTask=AnalogInput; Channels=0,1,2,3; NumberOfScans=1000; Continuous=True".
''' </summary>
<TypeConverter(GetType(DAQPilotWizardPropertyConverter))>
Public Class DAQPilotWizardProperty
    Public ReadOnly Settings As New Dictionary(Of String, String)

    Public Sub New(ByVal text As String)
        For Each setting In text.Split(";"c)
            Dim pair = setting.Split("="c)
            Settings.Add(pair(0).Trim(), pair(1).Trim())
        Next
    End Sub
End Class

Public Class DAQPilotWizardPropertyConverter
    Inherits TypeConverter

    Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
        Return New DAQPilotWizardProperty(CStr(value))
    End Function
End Class
