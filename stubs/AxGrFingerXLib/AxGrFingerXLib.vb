' Stand-in for AxGrFingerXLib, the Windows Forms (ActiveX) wrapper of the GrFingerX fingerprint
' reader control. It is a reader with no sensor attached: the library starts and stops, but no
' sensor is ever plugged in, so its events never fire and every capture or image call returns
' an error code. Calls return status codes as the control's do (0 = success, negative = error).
Namespace AxGrFingerXLib

    Public Class AxGrFingerXCtrl
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const Ok As Integer = 0
        Private Const ErrNotInitialized As Integer = -1
        Private Const ErrNoSensor As Integer = -2
        Private Const ErrNoImage As Integer = -3

        Private libraryStarted, captureStarted As Boolean

        Public Event ImageAcquired(ByVal sender As Object, ByVal e As _IGrFingerXCtrlEvents_ImageAcquiredEvent)
        Public Event SensorPlug(ByVal sender As Object, ByVal e As _IGrFingerXCtrlEvents_SensorPlugEvent)
        Public Event SensorUnplug(ByVal sender As Object, ByVal e As _IGrFingerXCtrlEvents_SensorUnplugEvent)

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Function Initialize() As Integer
            libraryStarted = True
            Return Ok
        End Function

        ' The control's own Finalize (stop the library), not the garbage collector's.
        Public Shadows Function Finalize() As Integer
            If Not libraryStarted Then Return ErrNotInitialized
            captureStarted = False
            libraryStarted = False
            Return Ok
        End Function

        ' Starts watching for sensors; with none attached, SensorPlug never comes.
        Public Function CapInitialize() As Integer
            If Not libraryStarted Then Return ErrNotInitialized
            captureStarted = True
            Return Ok
        End Function

        Public Function CapFinalize() As Integer
            If Not captureStarted Then Return ErrNotInitialized
            captureStarted = False
            Return Ok
        End Function

        Public Function CapStartCapture(ByVal idSensor As String) As Integer
            Return If(captureStarted, ErrNoSensor, ErrNotInitialized)
        End Function

        Public Function CapStopCapture(ByVal idSensor As String) As Integer
            Return If(captureStarted, ErrNoSensor, ErrNotInitialized)
        End Function

        ' No image was ever acquired, so there is nothing to draw; handler is left as it was.
        Public Function CapRawImageToHandle(ByRef rawImage As Object, ByVal width As Integer, ByVal height As Integer, ByVal hdc As Integer, ByRef handler As System.Drawing.Image) As Integer
            Return If(libraryStarted, ErrNoImage, ErrNotInitialized)
        End Function

        ' No image, no template: tpt and tptSize are left as they were.
        Public Function Extract(ByRef rawImage As Object, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByRef tpt As Array, ByRef tptSize As Integer, ByVal context As Integer) As Integer
            Return If(libraryStarted, ErrNoImage, ErrNotInitialized)
        End Function
    End Class

    Public Class _IGrFingerXCtrlEvents_ImageAcquiredEvent
        Public width As Integer
        Public height As Integer
        Public rawImage As Object
        Public res As Integer
    End Class

    Public Class _IGrFingerXCtrlEvents_SensorPlugEvent
        Public idSensor As String
    End Class

    Public Class _IGrFingerXCtrlEvents_SensorUnplugEvent
        Public idSensor As String
    End Class
End Namespace
