' Declares a Crystal Reports document class tied to the embedded report crAgreementList.rpt and
' exposes its sections by position. The overridden resource properties return fixed values and
' discard anything assigned, so every instance loads the same definition. Seven read-only
' properties return entries 0 through 6 of ReportDefinition.Sections and are hidden from the
' property grid and designer serialization. AgreementList creates an instance and calls
' SetDataSource on it.
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Public Class crAgreementList
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crAgreementList.rpt"
        End Get
        Set(ByVal value As String)
            ' 何もしない
        End Set
    End Property

    ''' <summary>
    ''' Always returns True. Assignments are ignored because the setter does nothing.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' 何もしない
        End Set
    End Property

    ''' <summary>
    ''' This is the namespace-qualified form of the resource name, 契約書管理S.crAgreementList.rpt. Like
    ''' the other resource properties, it cannot be changed by assignment.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "契約書管理S.crAgreementList.rpt"
        End Get
        Set(ByVal value As String)
            ' 何もしない
        End Set
    End Property

    ''' <summary>
    ''' Each section property maps to a fixed index, so the names do not follow the numbers.
    ''' PageHeaderSection2 is index 2, Section3 is index 3, DetailSection2 is index 4 and Section4
    ''' is index 5. Reordering sections in the report file would shift what each property returns.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class
