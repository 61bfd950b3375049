' Holds a product version summary (number, hash, and the total size and file count from a
' VersionManifest.xml) and saves it as ProductVersionInfo.xml. Read loads that file when present
' and otherwise falls back to Update, which totals FileSize over the manifest entries. Each new
' byte total rebuilds a DownloadTimes object that turns it into estimated transfer seconds for
' four line speeds. The MinimumDownloadTime properties expose those strings so Save writes them
' into the XML.
Option Explicit On
Option Strict On

Imports System.Xml.Serialization
Imports System.IO

Namespace Versioning

  <Serializable()> _
  Public Class ProductVersion

    Public Const C_PRODUCT_VERSION_FILENAME As String = "ProductVersionInfo.xml"

#Region "Property Variables"

    ''' <summary>
    ''' Built for zero bytes, so the time properties return "0 Seconds" until Read or Update
    ''' replaces it.
    ''' </summary>
    Private _DownloadTimes As DownloadTimes = New DownloadTimes(0)

    ''' <summary>
    ''' Stays -1 until Read loads a saved value or the property is set; Update never changes it.
    ''' </summary>
    Private _VersionNumber As Long = -1
    Private _VersionHash As String = String.Empty
    Private _MandatoryDownloadSizeInBytes As Long = 0
    Private _MandatoryDownloadSizeInKB As Decimal
    Private _MandatoryDownloadSizeInMB As Decimal
    Private _MandatoryFileCount As Long = 0

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' VersionFilePath is the folder holding the manifest. The totals are reset first, so a missing
    ''' manifest leaves size and count at zero.
    ''' </summary>
    Public Sub Update(VersionFilePath As String)
      Dim VersionFile As String = System.IO.Path.Combine(VersionFilePath, FileVersions.C_VERSION_MANIFEST_FILENAME)

      _MandatoryDownloadSizeInBytes = 0
      _MandatoryFileCount = 0

      ' Save reads the MinimumDownloadTime properties, which use _DownloadTimes. Until a manifest
      ' is found, _DownloadTimes holds zero times.
      If System.IO.File.Exists(VersionFile) Then
        Dim FileVersions As New FileVersions()
        ' The Boolean result is ignored; a failed read throws out of Update.
        FileVersions.Read(VersionFile)

        'This is the list of ALL files.
        For Each FV As FileVersion In FileVersions
          ' Example: entries of 1,000,000 and 500,000 bytes give a total of 1,500,000 and a count
          ' of 2.
          _MandatoryDownloadSizeInBytes += FV.FileSize
          _MandatoryFileCount += 1
        Next

        _DownloadTimes = New DownloadTimes(_MandatoryDownloadSizeInBytes)
      End If
    End Sub

    ''' <summary>
    ''' FilePath is a folder. It returns True whether the values came from the saved file or from a
    ''' manifest scan; errors from either path propagate.
    ''' </summary>
    Public Function Read(FilePath As String) As Boolean
      Dim TargetFilePath As String = System.IO.Path.Combine(FilePath, C_PRODUCT_VERSION_FILENAME)

      Dim ProductVersionValue As ProductVersion = Nothing
      Dim xs As XmlSerializer = Nothing
      Dim stream As FileStream = Nothing
      Try
        If File.Exists(TargetFilePath) Then
          xs = New XmlSerializer(Me.GetType)
          stream = New FileStream(TargetFilePath, FileMode.Open)
          ' XmlSerializer fills the public setters, and the MinimumDownloadTime setters do
          ' nothing. The saved time strings are therefore dropped and rebuilt below.
          ProductVersionValue = CType(xs.Deserialize(stream), ProductVersion)
          Me._MandatoryDownloadSizeInBytes = ProductVersionValue.MandatoryDownloadSizeInBytes

          ' Rebuilt right after the byte total changes, because the time getters read
          ' _DownloadTimes and never the byte count.
          _DownloadTimes = New DownloadTimes(_MandatoryDownloadSizeInBytes)

          ' The KB and MB getters recompute from the byte count, so this copied value does not
          ' change what they return.
          Me._MandatoryDownloadSizeInKB = ProductVersionValue.MandatoryDownloadSizeInKB
          Me._MandatoryFileCount = ProductVersionValue.MandatoryFileCount
          Me._VersionHash = ProductVersionValue.VersionHash
          Me._VersionNumber = ProductVersionValue.VersionNumber
        Else
          ' Without a saved summary, the version number and hash keep their current values; only
          ' size, count and times come from the manifest.
          Me.Update(FilePath)
        End If

        Return True
      Finally

        Try
          If (Not (stream) Is Nothing) Then
            stream.Close()
          End If
        Catch e As Exception
        End Try
        ProductVersionValue = Nothing
        xs = Nothing
        stream = Nothing
      End Try
    End Function

    ''' <summary>
    ''' Overwrites ProductVersionInfo.xml in the folder. XmlSerializer writes the public read/write
    ''' properties, including the computed KB, MB and time strings.
    ''' </summary>
    Public Function Save(ByVal FilePath As String) As Boolean
      Dim TargetFilePath As String = System.IO.Path.Combine(FilePath, C_PRODUCT_VERSION_FILENAME)

      Dim xs As XmlSerializer = Nothing
      Dim stream As FileStream = Nothing

      Try
        xs = New XmlSerializer(Me.GetType)
        stream = New FileStream(TargetFilePath, FileMode.Create)
        xs.Serialize(stream, Me)
        Return True
      Finally
        Try
          If (Not (stream) Is Nothing) Then
            stream.Close()
          End If
        Catch e As Exception
        End Try
        xs = Nothing
        stream = Nothing
      End Try
    End Function

#End Region

#Region "Property Implementation"

    Public Property VersionNumber() As Long
      Get
        Return Me._VersionNumber
      End Get
      Set(ByVal value As Long)
        Me._VersionNumber = value
      End Set
    End Property

    Public Property VersionHash() As String
      Get
        Return Me._VersionHash
      End Get
      Set(ByVal value As String)
        Me._VersionHash = value
      End Set
    End Property

    Public Property MandatoryDownloadSizeInBytes() As Long
      Get
        Return Me._MandatoryDownloadSizeInBytes
      End Get
      Set(ByVal value As Long)
        Me._MandatoryDownloadSizeInBytes = value
      End Set
    End Property

    Public Property MandatoryDownloadSizeInKB() As Decimal
      Get
        ' Example: 1,500,000 bytes / 1024 = 1464.84375, rounded to 1464.84. A zero or negative
        ' byte count gives 0.
        If Me.MandatoryDownloadSizeInBytes > 0 Then
          Return CType(Math.Round((Me.MandatoryDownloadSizeInBytes / 1024), 2), Decimal)
        Else
          Return New Decimal(0)
        End If
      End Get
      Set(ByVal value As Decimal)
        Me._MandatoryDownloadSizeInKB = value
      End Set
    End Property

    Public Property MandatoryDownloadSizeInMB() As Decimal
      Get
        ' Derived from the already rounded KB value: 1464.84 / 1024 = 1.4305…, rounded to 1.43.
        If Me.MandatoryDownloadSizeInKB > 0 Then
          Return CType(Math.Round((Me.MandatoryDownloadSizeInKB / 1024), 2), Decimal)
        Else
          Return New Decimal(0)
        End If
      End Get
      Set(ByVal value As Decimal)
        Me._MandatoryDownloadSizeInMB = value
      End Set
    End Property

    Public Property MandatoryFileCount() As Long
      Get
        Return Me._MandatoryFileCount
      End Get
      Set(ByVal value As Long)
        Me._MandatoryFileCount = value
      End Set
    End Property

    ''' <summary>
    ''' The empty setter lets XmlSerializer include the property in its output, while the value
    ''' always comes from _DownloadTimes.
    ''' </summary>
    Public Property MinimumDownloadTime56KModem As String
      Get
        Return _DownloadTimes.Modem56K
      End Get
      Set(value As String)
      End Set
    End Property

    Public Property MinimumDownloadTimeT1Line As String
      Get
        Return _DownloadTimes.T1Line
      End Get
      Set(value As String)

      End Set
    End Property

    Public Property MinimumDownloadTimeLAN100Mb As String
      Get
        Return _DownloadTimes.LAN100Mb
      End Get
      Set(value As String)

      End Set
    End Property

    Public Property MinimumDownloadTimeLANGigabit As String
      Get
        Return _DownloadTimes.LANGigabit
      End Get
      Set(value As String)

      End Set
    End Property

#End Region

  End Class

  <Serializable()>
  Public Class DownloadTimes
    Private _Modem56K As Decimal = 0
    Private _T1Line As Decimal = 0
    Private _LAN100Mb As Decimal = 0
    Private _LANGigabit As Decimal = 0

    ''' <summary>
    ''' All four times are computed once here and never recalculated, so a new size needs a new
    ''' instance.
    ''' </summary>
    Sub New(DownloadSizeInBytes As Long)
      CalculateTimes(DownloadSizeInBytes)
    End Sub

    Protected Sub CalculateTimes(DownloadSizeInBytes As Long)
      'How to calculate:
      ' 1. Convert bytes to bits, multiply by 8
      ' 2. Divide by Size
      ' a. 57,344 bits-per-second adjusted for latency in a 56kb/s connection (avg)
      ' b. 1,570,816 bits-per-second adjusted for latency in a T1-equivalent line
      ' c. 100,000,000 bits-per-second adjusted for latency in a 100mb/s lan connection
      ' d. 1,000,000,000 bits-per-second adjusted for latency in a gigabit lan connection
      Dim SizeBits As Long = (DownloadSizeInBytes * 8)
      ' Example: 1,500,000 bytes is 12,000,000 bits. That gives about 209.26 s at 57,344, 7.64 s
      ' at 1,570,816, 0.12 s at 100,000,000 and 0.012 s at 1,000,000,000 bits per second. Each
      ' quotient is a Double converted to Decimal.
      _Modem56K = CDec(SizeBits / 57344.0)
      _T1Line = CDec(SizeBits / 1570816.0)
      _LAN100Mb = CDec(SizeBits / 100000000.0)
      _LANGigabit = CDec(SizeBits / 1000000000.0)
    End Sub

    Protected Function FormatSeconds(Input As Decimal) As String
      ' Rounds to two places, so 0.012 shows as "0.01 Seconds"; ToString uses the current
      ' culture's decimal separator.
      Return String.Format("{0} Seconds", Math.Round(Input, 2).ToString)
    End Function

    Public Property Modem56K As String
      Get
        Return FormatSeconds(_Modem56K)
      End Get
      Set(value As String)
        ' Stores the converted number; Get formats it again through FormatSeconds.
        _Modem56K = CDec(value)
      End Set
    End Property

    Public Property T1Line As String
      Get
        Return FormatSeconds(_T1Line)
      End Get
      Set(value As String)
        _T1Line = CDec(value)
      End Set
    End Property

    Public Property LAN100Mb As String
      Get
        Return FormatSeconds(_LAN100Mb)
      End Get
      Set(value As String)
        _LAN100Mb = CDec(value)
      End Set
    End Property

    Public Property LANGigabit As String
      Get
        Return FormatSeconds(_LANGigabit)
      End Get
      Set(value As String)
        _LANGigabit = CDec(value)
      End Set
    End Property
  End Class

End Namespace
