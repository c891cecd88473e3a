' Loads a one-row settings table from mmvarisettings.xml inside a given folder, exposes each
' column as a typed property, and writes the values back to the same file. The constructor fills
' every field with a default, reads the file into a DataSet, then overwrites each field from the
' first row's column of the same name, keeping the default for that field alone when the read
' fails. Callers then change properties and call Save, which pushes all thirteen fields into that
' same row and rewrites the file with its schema. Save depends on the DataSet and row that the
' constructor loaded.
Imports System
Imports System.Data
Public Class MMVariSettingsXML
    ''' <summary>
    ''' Full file path, built once in the constructor and reused by Save, so Save always writes back
    ''' to the file that was read.
    ''' </summary>
    Private mmvset_XMLPath As String
    ''' <summary>
    ''' Holds the loaded table; Save edits its first row in place and serialises the whole DataSet,
    ''' so any other tables or columns in the file are written back unchanged.
    ''' </summary>
    Private mmvset_ds As DataSet
    Private mmvset_dr As DataRow
    Private m_frequency As Int32
    Private m_mode As String
    Private m_afc As Boolean
    Private m_sn As Boolean
    Private m_spectrum As Boolean
    Private m_power As String
    Private m_filter As String
    Private m_wfgain As Int32
    Private m_playbackspeed As Int32
    Private m_fftcolor As String
    Private m_squelchlevel As Int32
    Private m_samplefrequency As Int32
    Private m_txoffset As Int32

    Public Property Frequency() As Int32
        Get
            Return Me.m_frequency
        End Get
        Set(ByVal value As Int32)
            Me.m_frequency = value
        End Set
    End Property
    Public Property Mode() As String
        Get
            Return Me.m_mode
        End Get
        Set(ByVal value As String)
            Me.m_mode = value
        End Set
    End Property
    Public Property AFC() As Boolean
        Get
            Return Me.m_afc
        End Get
        Set(ByVal value As Boolean)
            Me.m_afc = value
        End Set
    End Property
    Public Property SN() As Boolean
        Get
            Return Me.m_sn
        End Get
        Set(ByVal value As Boolean)
            Me.m_sn = value
        End Set
    End Property
    Public Property Spectrum() As Boolean
        Get
            Return Me.m_spectrum
        End Get
        Set(ByVal value As Boolean)
            Me.m_spectrum = value
        End Set
    End Property
    Public Property Power() As String
        Get
            Return Me.m_power
        End Get
        Set(ByVal value As String)
            Me.m_power = value
        End Set
    End Property
    Public Property Filter() As String
        Get
            Return Me.m_filter
        End Get
        Set(ByVal value As String)
            Me.m_filter = value
        End Set
    End Property
    Public Property WFGain() As Int32
        Get
            Return Me.m_wfgain
        End Get
        Set(ByVal value As Int32)
            Me.m_wfgain = value
        End Set
    End Property
    Public Property PlaybackSpeed() As Int32
        Get
            Return Me.m_playbackspeed
        End Get
        Set(ByVal value As Int32)
            Me.m_playbackspeed = value
        End Set
    End Property
    Public Property FFTColor() As String
        Get
            Return Me.m_fftcolor
        End Get
        Set(ByVal value As String)
            Me.m_fftcolor = value
        End Set
    End Property
    Public Property SquelchLevel() As Int32
        Get
            Return Me.m_squelchlevel
        End Get
        Set(ByVal value As Int32)
            Me.m_squelchlevel = value
        End Set
    End Property
    Public Property SampleFrequency() As Int32
        Get
            Return Me.m_samplefrequency
        End Get
        Set(ByVal value As Int32)
            Me.m_samplefrequency = value
        End Set
    End Property
    Public Property TXOffset() As Int32
        Get
            Return Me.m_txoffset
        End Get
        Set(ByVal value As Int32)
            Me.m_txoffset = value
        End Set
    End Property


    ''' <summary>
    ''' Requires that the constructor succeeded, so that row 0 exists; a column absent from the
    ''' loaded table makes its assignment throw before anything is written.
    ''' </summary>
    Public Sub Save()

        mmvset_ds.Tables(0).Rows(0)("frequency") = Me.m_frequency
        mmvset_ds.Tables(0).Rows(0)("mode") = Me.m_mode
        ' Booleans are stored as their "True"/"False" text, which is the form the constructor's
        ' conversion reads back.
        mmvset_ds.Tables(0).Rows(0)("afc") = Me.m_afc.ToString
        mmvset_ds.Tables(0).Rows(0)("sn") = Me.m_sn.ToString
        mmvset_ds.Tables(0).Rows(0)("spectrum") = Me.m_spectrum.ToString
        mmvset_ds.Tables(0).Rows(0)("power") = Me.m_power
        mmvset_ds.Tables(0).Rows(0)("filter") = Me.m_filter
        mmvset_ds.Tables(0).Rows(0)("wfgain") = Me.m_wfgain.ToString
        mmvset_ds.Tables(0).Rows(0)("playbackspeed") = Me.m_playbackspeed.ToString
        mmvset_ds.Tables(0).Rows(0)("fftcolor") = Me.m_fftcolor
        mmvset_ds.Tables(0).Rows(0)("squelchlevel") = Me.m_squelchlevel
        mmvset_ds.Tables(0).Rows(0)("samplefrequency") = Me.m_samplefrequency
        mmvset_ds.Tables(0).Rows(0)("txoffset") = Me.m_txoffset

        ' Writing the schema alongside the data lets a later ReadXml rebuild the same columns and
        ' types instead of inferring them from the values.
        mmvset_ds.WriteXml(mmvset_XMLPath, XmlWriteMode.WriteSchema)

    End Sub


    ''' <summary>
    ''' Leaves the object holding file values where they read and convert, and defaults where they
    ''' do not.
    ''' </summary>
    Public Sub New(ByVal xmlpath As String)

        'Set Defaults in Case Loading Fails
        m_frequency = 1500
        m_mode = "PSK31"
        m_afc = True
        m_sn = True
        m_spectrum = True
        m_power = "20"
        m_filter = "None"
        m_wfgain = 10
        m_playbackspeed = 5
        m_fftcolor = "blue"
        m_squelchlevel = 0
        m_samplefrequency = 11025
        m_txoffset = 0

        ' The folder is joined with a backslash, so "C:\p\App" becomes
        ' "C:\p\App\mmvarisettings.xml".
        mmvset_XMLPath = xmlpath + "\mmvarisettings.xml"

        mmvset_ds = New DataSet
        ' This read and the row lookup below sit outside any Try, so a missing file, or a file
        ' whose first table has no rows, makes the constructor throw, and the defaults above never
        ' reach a caller.
        mmvset_ds.ReadXml(mmvset_XMLPath)
        mmvset_dr = mmvset_ds.Tables(0).Rows(0)

        ' Each column gets its own Try so that one missing column (ArgumentException) or one value
        ' that cannot convert (InvalidCastException) resets only that field. For example, a file
        ' with no "txoffset" column still loads every other value, and TXOffset stays 0.
        Try
            m_frequency = mmvset_dr("frequency")
        Catch ex As Exception
            m_frequency = 1500
        End Try
        Try
            ' For the string fields, a DBNull cell becomes an empty string through ToString rather
            ' than throwing, so only a missing column restores "PSK31" here.
            m_mode = mmvset_dr("mode").ToString
        Catch ex As Exception
            m_mode = "PSK31"
        End Try
        Try
            ' The Object-to-Boolean conversion accepts "True" or "False" text, as written by Save;
            ' any other text throws and keeps True.
            m_afc = mmvset_dr("afc")
        Catch ex As Exception
            m_afc = True
        End Try
        Try
            m_sn = mmvset_dr("sn")
        Catch ex As Exception
            m_sn = True
        End Try
        Try
            m_spectrum = mmvset_dr("spectrum")
        Catch ex As Exception
            m_spectrum = True
        End Try
        Try
            m_power = mmvset_dr("power").ToString
        Catch ex As Exception
            m_power = "20"
        End Try
        Try
            m_filter = mmvset_dr("filter").ToString
        Catch ex As Exception
            m_filter = "None"
        End Try
        Try
            ' A string column holding "10" converts to 10; non-numeric text throws and keeps 10.
            m_wfgain = mmvset_dr("wfgain")
        Catch ex As Exception
            m_wfgain = 10
        End Try
        Try
            m_playbackspeed = mmvset_dr("playbackspeed")
        Catch ex As Exception
            m_playbackspeed = 5
        End Try
        Try
            m_fftcolor = mmvset_dr("fftcolor").ToString
        Catch ex As Exception
            m_fftcolor = "blue"
        End Try
        Try
            m_squelchlevel = mmvset_dr("squelchlevel")
        Catch ex As Exception
            m_squelchlevel = 0
        End Try
        Try
            m_samplefrequency = mmvset_dr("samplefrequency")
        Catch ex As Exception
            m_samplefrequency = 11025
        End Try
        Try
            m_txoffset = mmvset_dr("txoffset")
        Catch ex As Exception
            m_txoffset = 0
        End Try

    End Sub


End Class
