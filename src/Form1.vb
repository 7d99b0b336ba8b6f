' Designer half of the main form: it frees the designer's component container when the form is
' disposed, and declares two grid columns plus three public grid helper fields.
Imports JK_Bibliotekax_4.JK_Downloader
Imports JK_Bibliotekax_4.JK_Baza_Firebird
Imports JK_Bibliotekax_4.JK_Struktury
Imports JK_Bibliotekax_4.JK_Struktury.JK_MT940_Wyciagi_Class
Imports JK_Bibliotekax_4.JK_TextBox
Imports JK_Bibliotekax_4.JK_UC_Log
Imports JK_Bibliotekax_4.Form_Wybor_Brand_Paliwo
Imports JK_Bibliotekax_4.JK_Baza_Brand
Imports JK_Bibliotekax_4.JK_Downloader.DW_Pracownicy
Imports JK_Bibliotekax_4.DARTConfig
Imports JK_Bibliotekax_4
Imports System.Text
Imports System.Runtime.InteropServices
Imports JK_Tankomaty.JK_Brand_DB_Class
Imports JK_Bibliotekax_4.Modul_KASBON.Class_Struktura.Kasa

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing, and it is released only on an explicit Dispose call
            ' (disposing True), not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to the column's events through Handles clauses.
    ''' </summary>
    Friend WithEvents DGV_Pozycje_Wartosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Kasuj As System.Windows.Forms.DataGridViewImageColumn

    'Zmienne



    Public JKDGV_Towary As JKDGV_Class
    ''' <summary>
    ''' These fields are declared without New, so each stays Nothing until assigned, and any code
    ''' using them must run after that assignment.
    ''' </summary>
    Public JKDGV As JKDGV_Class
    Public JKDGV_Pozycje As JKDGV_Class
End Class
