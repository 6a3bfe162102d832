' Declares the controls of a Windows Forms window whose layout repeats one block of fields three
' times, each block led by a panel and told apart by the digit ending its field names. Each block
' holds labels for a remote call, own call and name, day, UTC time, frequency, mode and RST, plus
' two radio buttons. As a partial class, its other parts can create, place and wire these
' controls, and the SQLite import makes that library's types usable here without qualification.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'Require by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Belongs to none of the suffixed blocks below, and no panel declared here carries its suffix
    ''' 7.
    ''' </summary>
    Friend WithEvents LabelDXCall7 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets handlers bind to this control through Handles clauses, and assigning a new
    ''' control to the field moves those bindings with it. Friend exposes it to the whole assembly.
    ''' </summary>
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents labelMyName5 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons and plain labels follow a running number sequence, not the block suffix, so
    ''' match them to a block by their position in this list.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents LblMyCall5 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LabelRST5 As System.Windows.Forms.Label
    Friend WithEvents LabelMode5 As System.Windows.Forms.Label
    Friend WithEvents LabelFREQ5 As System.Windows.Forms.Label
    Friend WithEvents LblUTC5 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents LblDayQso5 As System.Windows.Forms.Label
    Friend WithEvents LabelDXCall5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second block, with members in the same order as the one above. When adding a field, add it
    ''' to all three blocks so they stay parallel.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents labelMyName3 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents LblMyCall3 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents LabelRST3 As System.Windows.Forms.Label
    Friend WithEvents LabelMode3 As System.Windows.Forms.Label
    Friend WithEvents LabelFREQ3 As System.Windows.Forms.Label
    Friend WithEvents LblUTC3 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents LblDayQso3 As System.Windows.Forms.Label
    Friend WithEvents LabelDXCall3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Third block, suffix 4, in the same member order.
    ''' </summary>
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents labelMyName4 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents LblMyCall4 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents LabelRST4 As System.Windows.Forms.Label
    Friend WithEvents LabelMode4 As System.Windows.Forms.Label
    Friend WithEvents LabelFREQ4 As System.Windows.Forms.Label
    Friend WithEvents LblUTC4 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents LblDayQso4 As System.Windows.Forms.Label
    Friend WithEvents LabelDXCall4 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is private to the form, with one copy per instance, starting at 0.
    ''' </summary>
    Dim x As Integer
    ''' <summary>
    ''' A Const is implicitly Shared and fixed at compile time, so every instance of the form sees
    ''' the same value.
    ''' </summary>
    Private Const LabelAmt As Integer = 24

End Class
