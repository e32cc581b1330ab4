Option Strict On
Option Explicit On 

Imports System
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for COM-based parts such as
    ''' OpenLogoFileDialog; without this attribute those calls can fail.
    ''' </summary>
    <STAThread()> _
    Shared Sub Main()
        ' Run blocks until this form closes, so closing Form1 ends the program.
        Application.Run(New Form1())
    End Sub 'Main
    ''' <summary>
    ''' The fields below are declared without New, so they stay Nothing until assigned; code that
    ''' touches them must come after InitializeComponent.
    ''' </summary>
    Sub New()

        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub 'New

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, where other managed objects may
        ' already be finalized, so components is released only on an explicit Dispose.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases so the window handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' A class-level Dim is Private; this one instance lives as long as the form.
    ''' </summary>
    Dim PrintPageSettings As New Printing.PageSettings

End Class
