' Declares the designer half of the Initial form, which inherits MyForm: its controls, its
' disposal of the component container, and the private fields that track page validity and date
' state. The controls sit on a TabControl with three TabPages. They are organised into group boxes
' of labels, text boxes, masked text boxes, combo boxes, check boxes, radio buttons and buttons,
' plus a CalendarPopUP and a StateButton from CustContLib. Every control is a WithEvents field, so
' event handlers can bind to it with Handles clauses. Nothing in this file reads or writes the
' private fields declared at its end.
Imports CustContLib
Imports System.Windows.Forms
Imports ROUT = ORCalc.ROUTINES
Imports FM = ORCalc.FORMULA
Imports CM = ORCalc.CONSTANTS
Imports GD = ORCalc.Global_Data
Imports DB = ORCalc.ComponentsDB
Imports ORGen
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Initial
    Inherits MyForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only when one was created; a finalizer call skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose runs last, so MyForm and the underlying Form release the window
            ' handle and child controls after the container is gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl1 holds the three TabPage fields declared below; they appear in the order
    ''' TabPage1, TabPage2, TabPage3.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TextBox_EA_Trading_Address, TextBox_EA_Name and TextBox_EA_Trading_Name form one group of
    ''' free-text fields, kept apart from the occupier's address fields further down.
    ''' </summary>
    Friend WithEvents TextBox_EA_Trading_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_EA_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_EA_Trading_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Other_HVAC As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_HVAC_System As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Internal_Environment As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Address_Line4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Address_PostTown As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Address_Line3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Address_Line2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' As a MaskedTextBox, this field accepts only input that matches its Mask, which is not set in
    ''' this file.
    ''' </summary>
    Friend WithEvents MaskedTextBox_PostCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Address_Line1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Occupier As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each Set button below is declared next to the masked date box it pairs with by name, for
    ''' example Button_SetMainHeating_Start with MaskedTextBox_Main_Heating_Start.
    ''' </summary>
    Friend WithEvents Button_Set_Nominated_Date As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox_Nominated_Date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button_SetMainHeating_Start As System.Windows.Forms.Button
    Friend WithEvents Button_SetMainHeating_End As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox_Main_Heating_Start As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox_Main_Heating_End As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Assessment_Period_Alignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Main_Heat_Fuel As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Comment As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, MaskedTextBox_UPRN is typed as a plain TextBox, so it has no Mask property
    ''' and takes any text.
    ''' </summary>
    Friend WithEvents MaskedTextBox_UPRN As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PI_Limit As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Country As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Scheme As System.Windows.Forms.TextBox
    Friend WithEvents Button_Set_Inspection_Date As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox_Inspection_Date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblCIPDates As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblAssessmentDates As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' CalPopUP is a CustContLib.CalendarPopUP. Because it is declared WithEvents, its events can
    ''' be handled on this form like those of the standard controls.
    ''' </summary>
    Friend WithEvents CalPopUP As CustContLib.CalendarPopUP
    Friend WithEvents ComboBox_Related_Disclosure As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Transaction_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkNinetyFivePercent is a separate check box from CheckBox1, so the two can be checked
    ''' independently.
    ''' </summary>
    Friend WithEvents chkNinetyFivePercent As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button_Next is a CustContLib.StateButton rather than a standard Button, so any state
    ''' handling it has comes from that library.
    ''' </summary>
    Friend WithEvents Button_Next As CustContLib.StateButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' rbTypeAROnly and rbFullDec are RadioButtons, so within a shared container checking one
    ''' clears the other.
    ''' </summary>
    Friend WithEvents rbTypeAROnly As System.Windows.Forms.RadioButton
    Friend WithEvents rbFullDec As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_EPC As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SchemeCode As System.Windows.Forms.ComboBox
    Friend WithEvents MaskedTextBox_EAnumber As System.Windows.Forms.MaskedTextBox

    '-- Used to see if the page is valid.
    Private m_PageValid As Boolean

    ''' <summary>
    ''' Listeners subscribe with AddHandler or a Handles clause; the arguments passed are whatever
    ''' PageNowValidEventHandler defines.
    ''' </summary>
    Event PageNowValid As PageNowValidEventHandler

    '-- Used for validation.
    Private control_count(21) As Boolean

    '-- For shade selection
    Private CurrentYear As Integer
    ''' <summary>
    ''' MTBskip, MaxDiff and Diff are Integers, so each starts at 0 until code assigns it.
    ''' </summary>
    Private MTBskip As Integer
    Private MaxDiff As Integer
    Private Diff As Integer
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, so this date and the two below have that value until
    ''' they are set.
    ''' </summary>
    Private assessmentDate As Date
    Private DDStartDate As Date
    Private DDEndDate As Date
    ''' <summary>
    ''' prevDECStatus starts at 0 as an Integer; as its name suggests, it can hold an earlier status
    ''' for comparison with a later one.
    ''' </summary>
    Private prevDECStatus As Integer
End Class
