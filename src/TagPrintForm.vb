' Declares the designer-side members of the TagPrintForm partial class: a Dispose override, the
' component container, the Friend WithEvents controls and grid columns, and private flags plus
' XML-backed settings objects. Friend access and WithEvents let other parts of the class bind
' handlers with Handles clauses and let the rest of the assembly reach these members by name.
' Option Strict Off allows late binding and implicit narrowing conversions everywhere in this
' file.
Option Strict Off
Option Explicit On

Imports NnsTextBox
Imports cntHaedPanel
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Xml.Serialization
Imports LabelTag



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose or Close passes True; the finalizer path passes False, and
        ' managed objects must not be touched then. components stays Nothing when no container was
        ' created, so the check keeps the call from throwing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, after components is released, so the base form still frees its
        ' handle and child controls even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboTenpo_To As System.Windows.Forms.ComboBox
    Friend WithEvents txtTenpo_To As NnsTextBox.NnsTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboSiire_From As System.Windows.Forms.ComboBox
    Friend WithEvents chkOutCut As System.Windows.Forms.CheckBox
    Friend WithEvents tmrAutoManual As System.Windows.Forms.Timer
    ''' <summary>
    ''' A control wrapper from the AxMLMECONTROLLib library; WithEvents lets its events be handled
    ''' with Handles clauses like those of the other controls.
    ''' </summary>
    Friend WithEvents MLmeControl As AxMLMECONTROLLib.AxMLmeControl
    ''' <summary>
    ''' Each column object is a separate field, so code can address grid cells by column, such as
    ''' row.Cells(MAISUU.Index), rather than by a fixed position.
    ''' </summary>
    Friend WithEvents MAISUU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLOR_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZE_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Complete is the only checkbox column declared here, so its cell values are Booleans rather
    ''' than text.
    ''' </summary>
    Friend WithEvents Complete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TEIKA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMON_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIIRE_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAKER_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TENPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENPNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIIRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAKER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailLineNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecondCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment1Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment2Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ITAK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KISETU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JAN2_UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZENO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TANTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KISETU_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUNRI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZE_ALL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEMO1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEMO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Count As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "プロパティ"
    ''' <summary>
    ''' All four flags start False when the form is constructed and keep their value until code sets
    ''' them.
    ''' </summary>
    Private mblnFlgCancel As Boolean
    Private mblnChk_Cancel As Boolean
    Private mblnERR_On As Boolean   'エラーON/OFF
    Private mblnFlgUpKey As Boolean

    ''' <summary>
    ''' Nothing until assigned, so code using it must run after it is loaded.
    ''' </summary>
    Private mudtDR300 As XmlData    'デフォルトプリンタ出力用
    ''' <summary>
    ''' Like mudtDR300, this starts as Nothing until something assigns it.
    ''' </summary>
    Private mudtMyIni As XmlMyIni
    ''' <summary>
    ''' A DataGridView reuses one editing control across cells, so this reference can point at a
    ''' control that is now editing a different cell than when it was stored.
    ''' </summary>
    Private TextEditCtrl As DataGridViewTextBoxEditingControl

#End Region

End Class
