' Holds the main editor form's Dispose override, which releases the form's component container.
#Region "Imports"

Imports System
Imports System.IO.Ports
Imports System.ComponentModel
Imports Sanford.Multimedia
Imports Sanford.Multimedia.Midi

#End Region

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form cleanup run even if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit dispose, not from the finalizer
            ' path, and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal comes last, so the container's components are gone before the form
            ' releases its own handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
