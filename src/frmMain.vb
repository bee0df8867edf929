' Partial declaration of the main form, holding private per-form fields and the designer component
' container.
Imports System.Threading
Imports kmt.NmeaGPS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Declarations"

    ''' <summary>
    ''' Fields declared with Dim are private to the form and start at zero until assigned.
    ''' </summary>
    Dim _iQuickTimeSinceRefresh As Integer
    Dim _iMasterWindDirection As Integer

#End Region

    Dim _frmTCP As frmTCP

    Private components As System.ComponentModel.IContainer
End Class
