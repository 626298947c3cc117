Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Public startpara As Integer = 0
    Private startwin = 0
    Private startupdate = 0
    Private startdlupdate = 0
    Private dosier = 0
    Private confirmclose = 0
    Private dosier2 As String = ""

    Public vérification As Integer = 0
    Private set2 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base dispose sits in Finally so it still runs even if disposing a component throws.
        Try
            ' components stays Nothing when the designer added none, and is disposed only on an
            ' explicit Dispose, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
