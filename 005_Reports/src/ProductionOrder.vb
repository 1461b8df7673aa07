''' <summary>
''' Wraps a Crystal Reports report stored as an embedded resource in a typed class. The Report Class
''' properties tell the ReportClass base which embedded .rpt to use. The section and parameter
''' properties then read from the loaded ReportDefinition and DataDefinition by fixed index. Those
''' indexes must follow the order inside the .rpt file, so editing the report layout can silently
''' change what each property returns.
''' </summary>
Public Class ProductionOrder
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        ' No extra setup happens here; the behaviour comes from the overriding properties below.
        MyBase.New()
    End Sub

#Region "Report Class"

    Public Overrides Property ResourceName() As String
        Get
            ' This is the short name of the embedded report file, used together with
            ' FullResourceName to find it. The empty setter discards any assigned value, so the
            ' name always stays fixed.
            Return "ProductionOrder.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This always returns True, because the setter ignores assignments.
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the manifest name under which the .rpt is embedded, which here is
            ' the file name with a "Reports." prefix. Moving the file or renaming the namespace
            ' requires changing this string to match.
            Return "Reports.ProductionOrder.rpt"
        End Get
        Set
        End Set
    End Property

#End Region

#Region "Report Properties"

    ''' <summary>
    ''' Browsable(False) keeps this out of property grids, and Hidden stops the designer from
    ''' serializing it. Each SectionN property returns the section at index N minus 1, so Section1
    ''' is index 0.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The lookup is by position, not by section name, so reordering sections in the report
            ' changes which one this returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This uses index 4, so the report needs at least five sections or this lookup fails.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

#Region "Report Fields Definitions"

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Per() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are also taken by position: Parameter_Per is index 0 and
            ' Parameter_Per1 is index 1. The property name does not enforce the mapping; only the
            ' parameter order inside the .rpt does.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Per1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_User() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CO() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_CO is whatever parameter sits fourth (index 3) in the report.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CopyNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DeP() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the highest index used, so the report must define at least six parameter
            ' fields.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

#End Region

End Class
