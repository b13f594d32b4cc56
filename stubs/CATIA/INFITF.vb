' Stand-in for CATIA V5's INFITF automation library: the session, its documents and its settings.
' CATIA itself can't be had here; this holds what Form1 reads and writes.
Imports System.Runtime.InteropServices

Namespace INFITF

    ''' <summary>The CATIA session. The one created last is the running session.</summary>
    <ProgId("CATIA.Application")>
    Public Class Application

        Friend Shared Running As Application

        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents
        Public ReadOnly Property SettingControllers As New SettingControllers

        Public Sub New()
            Running = Me
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                Return Documents.Active
            End Get
        End Property

    End Class

    ''' <summary>Stands in for the run-time's COM lookup of a running program, which this machine lacks.</summary>
    Public Module Session

        Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
            If Application.Running Is Nothing OrElse [Class] <> "CATIA.Application" Then
                Err.Raise(429, , "Cannot create ActiveX component.")
            End If
            Return Application.Running
        End Function

    End Module

    Public MustInherit Class Document
    End Class

    Public Class Documents

        Private ReadOnly opened As New List(Of Document)
        Friend Active As Document

        ''' <summary>Counts from 1; fails when there is no such document.</summary>
        Public Function Item(index As Integer) As Document
            Return opened(index - 1)
        End Function

        Public Function Add(documentType As String) As Document
            If documentType <> "Part" Then Throw New ArgumentException("Unknown document type: " & documentType)
            Active = New MECMOD.PartDocument
            opened.Add(Active)
            Return Active
        End Function

    End Class

    Public Class SettingControllers

        Private ReadOnly units As New SettingController

        Public Function Item(name As String) As SettingController
            If name <> "CATLieUnitsSheetSettingCtrl" Then Throw New ArgumentException("Unknown setting controller: " & name)
            Return units
        End Function

    End Class

    ''' <summary>The units settings, at CATIA's defaults. Only the unit of each magnitude is held.</summary>
    Public Class SettingController

        Private ReadOnly unitOf As New Dictionary(Of String, String) From {{"LENGTH", "mm"}, {"ANGLE", "deg"}}

        Public Sub GetMagnitudeValues(magnitude As String, ByRef unit As String, ByRef standardValue As Double, ByRef minimumValue As Double)
            unit = unitOf(magnitude)
        End Sub

    End Class

End Namespace
