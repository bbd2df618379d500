Public Class MainForm

#Region "Start, licence, toolbar and project files"
#End Region

#Region "Bridge, slab, material and development pages"
#End Region

#Region "Loading pages and special vehicles"
#End Region

#Region "Analysis run"
#End Region

#Region "Reinforcing layout"
#End Region

#Region "Substructure design"
#End Region

#Region "Report"
#End Region

End Class
