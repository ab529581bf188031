' Stand-in for the DigitalPersona U.are.U .NET SDK (DPUruNet.dll, fingerprint reader), written for CalroLix's
' callers (frmAcesso, frmInsereDigital, frmValidarPreSumula, frmValidarPreSumulaVolei).
'
' A simulated reader. The finger lying on it is a file: environment variable CALROLIX_DEDO holds its path.
' - No variable, or the file does not exist when ReaderCollection.GetReaders() runs: no reader (the collection
'   is empty and its item 0 is Nothing), so the forms go on without fingerprints.
' - Each Capture reads the file again: its bytes are the grey image (one view, about square, padded with white).
'   A finger resting on the reader is read at most once every PlacementMs (lift and place again); while the file
'   is missing or empty there is no finger and Capture waits (timeout in ms, -1 = no limit) until CancelCapture.
' - The Fmd of a capture is a SHA-256 of the image; enrolment needs EnrollmentCount Fmds of the same finger;
'   Identify gives score 0 to equal features and Integer.MaxValue otherwise.
' - Fmd.SerializeXml / DeserializeXml: <Fmd><Data>Base64 of the features</Data></Fmd>.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Threading

Namespace DPUruNet

    Public Class Constants
        Public Enum ResultCode
            DP_SUCCESS = 0
            DP_FAILURE
            DP_DEVICE_FAILURE
            DP_ENROLLMENT_NOT_READY
        End Enum

        Public Enum CapturePriority
            DP_PRIORITY_COOPERATIVE
        End Enum

        Public Enum ReaderStatuses
            DP_STATUS_READY
            DP_STATUS_BUSY
            DP_STATUS_NEED_CALIBRATION
        End Enum

        Public Enum CaptureProcessing
            DP_IMG_PROC_DEFAULT
        End Enum

        Public Enum CaptureQuality
            DP_QUALITY_GOOD
            DP_QUALITY_CANCELED
            DP_QUALITY_NO_FINGER
            DP_QUALITY_TIMED_OUT
            DP_QUALITY_FAKE_FINGER
        End Enum

        Public Class Formats
            Public Enum Fid
                ISO
            End Enum

            Public Enum Fmd
                ISO
            End Enum
        End Class
    End Class

    Public Class DataResult(Of T)
        Public Property ResultCode As Constants.ResultCode
        Public Property Data As T

        Friend Sub New(code As Constants.ResultCode, value As T)
            ResultCode = code
            Data = value
        End Sub
    End Class

    Public Class CaptureResult
        Inherits DataResult(Of Fid)
        Public Property Quality As Constants.CaptureQuality

        Friend Sub New(quality As Constants.CaptureQuality, value As Fid)
            MyBase.New(Constants.ResultCode.DP_SUCCESS, value)
            Me.Quality = quality
        End Sub
    End Class

    Public Class IdentifyResult
        Public Property ResultCode As Constants.ResultCode
        ''' <summary>One entry per candidate; each entry holds the candidate's index in the gallery.</summary>
        Public Property Indexes As Integer()()
    End Class

    ''' <summary>A captured image: one grey view, one byte per pixel.</summary>
    Public Class Fid
        Public ReadOnly Property Views As New List(Of Fiv)

        Public Class Fiv
            Public ReadOnly Property RawImage As Byte()
            Public ReadOnly Property Width As Integer
            Public ReadOnly Property Height As Integer

            Friend Sub New(finger As Byte())
                Width = CInt(Math.Ceiling(Math.Sqrt(finger.Length)))
                Height = (finger.Length + Width - 1) \ Width
                Dim image(Width * Height - 1) As Byte
                For i As Integer = finger.Length To image.Length - 1
                    image(i) = 255
                Next
                Array.Copy(finger, image, finger.Length)
                RawImage = image
            End Sub
        End Class
    End Class

    ''' <summary>Fingerprint features (a template).</summary>
    Public Class Fmd
        Friend ReadOnly Features As Byte()

        Friend Sub New(features As Byte())
            Me.Features = features
        End Sub

        Friend Function SameAs(other As Fmd) As Boolean
            Return other IsNot Nothing AndAlso Features.SequenceEqual(other.Features)
        End Function

        Public Shared Function SerializeXml(fmd As Fmd) As String
            Return New XElement("Fmd", New XElement("Data", Convert.ToBase64String(fmd.Features))).ToString(SaveOptions.DisableFormatting)
        End Function

        Public Shared Function DeserializeXml(xml As String) As Fmd
            Return New Fmd(Convert.FromBase64String(XElement.Parse(xml).Element("Data").Value))
        End Function
    End Class

    Public Class FeatureExtraction
        Public Shared Function CreateFmdFromFid(fid As Fid, format As Constants.Formats.Fmd) As DataResult(Of Fmd)
            If fid Is Nothing OrElse fid.Views.Count = 0 Then Return New DataResult(Of Fmd)(Constants.ResultCode.DP_FAILURE, Nothing)
            Using sha As SHA256 = SHA256.Create()
                Return New DataResult(Of Fmd)(Constants.ResultCode.DP_SUCCESS, New Fmd(sha.ComputeHash(fid.Views(0).RawImage)))
            End Using
        End Function
    End Class

    Public Class Enrollment
        ''' <summary>How many captures of the finger an enrolment needs.</summary>
        Friend Const EnrollmentCount As Integer = 4

        Public Shared Function CreateEnrollmentFmd(format As Constants.Formats.Fmd, fmds As IEnumerable(Of Fmd)) As DataResult(Of Fmd)
            Dim list As List(Of Fmd) = fmds.ToList()
            If list.Count < EnrollmentCount Then Return New DataResult(Of Fmd)(Constants.ResultCode.DP_ENROLLMENT_NOT_READY, Nothing)
            If Not list.All(Function(f) f.SameAs(list(0))) Then Return New DataResult(Of Fmd)(Constants.ResultCode.DP_FAILURE, Nothing)
            Return New DataResult(Of Fmd)(Constants.ResultCode.DP_SUCCESS, New Fmd(list(0).Features))
        End Function
    End Class

    Public Class Comparison
        Public Shared Function Identify(fmd As Fmd, fingerPosition As Integer, fmds As IEnumerable(Of Fmd), thresholdScore As Integer, candidateCount As Integer) As IdentifyResult
            Dim found As New List(Of Integer())
            Dim i As Integer = 0
            For Each candidate As Fmd In fmds
                Dim score As Integer = If(fmd.SameAs(candidate), 0, Integer.MaxValue)
                If score < thresholdScore AndAlso found.Count < candidateCount Then found.Add({i})
                i += 1
            Next
            Return New IdentifyResult With {.ResultCode = Constants.ResultCode.DP_SUCCESS, .Indexes = found.ToArray()}
        End Function
    End Class

    Public Class ReaderCollection
        Private ReadOnly readers As New List(Of Reader)

        Public Shared Function GetReaders() As ReaderCollection
            Dim result As New ReaderCollection
            If File.Exists(Reader.FingerPath()) Then result.readers.Add(New Reader)
            Return result
        End Function

        ''' <summary>The reader at index, or Nothing when there is none.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Reader
            Get
                Return If(index >= 0 AndAlso index < readers.Count, readers(index), Nothing)
            End Get
        End Property
    End Class

    Public Class Reader
        Implements IDisposable

        ''' <summary>Time for a finger resting on the reader to be lifted and placed again, in ms.</summary>
        Friend Const PlacementMs As Integer = 500
        Private Const PollMs As Integer = 50

        Private ReadOnly gate As New Object
        Private cancelRequested As Boolean
        Private disposed As Boolean
        Private lastCapture As DateTime = DateTime.MinValue

        Public ReadOnly Property Status As New ReaderStatus
        Public ReadOnly Property Capabilities As New ReaderCapabilities

        Public Class ReaderStatus
            Public ReadOnly Property Status As Constants.ReaderStatuses = Constants.ReaderStatuses.DP_STATUS_READY
        End Class

        Public Class ReaderCapabilities
            Public ReadOnly Property Resolutions As Integer() = {500}
        End Class

        Friend Shared Function FingerPath() As String
            Return If(Environment.GetEnvironmentVariable("CALROLIX_DEDO"), "")
        End Function

        Public Function Open(priority As Constants.CapturePriority) As Constants.ResultCode
            SyncLock gate
                disposed = False
            End SyncLock
            Return Constants.ResultCode.DP_SUCCESS
        End Function

        Public Function GetStatus() As Constants.ResultCode
            Return Constants.ResultCode.DP_SUCCESS
        End Function

        Public Function Calibrate() As Constants.ResultCode
            Return Constants.ResultCode.DP_SUCCESS
        End Function

        ''' <summary>Waits for a finger (the file) for up to timeoutMs (-1: no limit) or until CancelCapture.</summary>
        Public Function Capture(format As Constants.Formats.Fid, processing As Constants.CaptureProcessing, timeoutMs As Integer, resolution As Integer) As CaptureResult
            Dim started As DateTime = DateTime.UtcNow
            Do
                SyncLock gate
                    If cancelRequested OrElse disposed Then
                        cancelRequested = False
                        Return New CaptureResult(Constants.CaptureQuality.DP_QUALITY_CANCELED, Nothing)
                    End If
                End SyncLock
                If (DateTime.UtcNow - lastCapture).TotalMilliseconds >= PlacementMs Then
                    Dim finger As Byte() = ReadFinger()
                    If finger IsNot Nothing AndAlso finger.Length > 0 Then
                        lastCapture = DateTime.UtcNow
                        Dim fid As New Fid
                        fid.Views.Add(New Fid.Fiv(finger))
                        Return New CaptureResult(Constants.CaptureQuality.DP_QUALITY_GOOD, fid)
                    End If
                End If
                If timeoutMs >= 0 AndAlso (DateTime.UtcNow - started).TotalMilliseconds >= timeoutMs Then
                    Return New CaptureResult(Constants.CaptureQuality.DP_QUALITY_TIMED_OUT, Nothing)
                End If
                Thread.Sleep(PollMs)
            Loop
        End Function

        Private Shared Function ReadFinger() As Byte()
            Try
                Dim path As String = FingerPath()
                If path = "" OrElse Not File.Exists(path) Then Return Nothing
                ' Shared for writing, as whoever lays the finger may rewrite the file while the reader polls it.
                Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), ms As New MemoryStream
                    fs.CopyTo(ms)
                    Return ms.ToArray()
                End Using
            Catch ex As IOException
                Return Nothing
            End Try
        End Function

        Public Function CancelCapture() As Constants.ResultCode
            SyncLock gate
                cancelRequested = True
            End SyncLock
            Return Constants.ResultCode.DP_SUCCESS
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            SyncLock gate
                disposed = True
            End SyncLock
        End Sub
    End Class

End Namespace
