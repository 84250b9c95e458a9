''' <summary>
''' Subclasses the MultiRow Template, and ToolboxItem(True) makes it available in the designer
''' toolbox.
''' </summary>
<System.ComponentModel.ToolboxItem(True)> _
Public Class TemplateRelationship
    Inherits GrapeCity.Win.MultiRow.Template

End Class
