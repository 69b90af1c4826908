' Loads a media file into a Windows Media Player object and returns its metadata attributes as
' Property/Value rows in a data view.
Imports WMPLib

Public Class WMPlayerLibrary

   Function Attributes(ByVal Filename As String) As System.Data.DataView
      Dim wmp As New WindowsMediaPlayerClass
      Dim m As IWMPMedia
      m = wmp.add(Filename)

      Dim dt As New System.Data.DataTable
      Dim dr As System.Data.DataRow
      dt.Columns.Add(New System.Data.DataColumn("Property"))
      dt.Columns.Add(New System.Data.DataColumn("Value"))


      Dim loopIndex As Int32
      ' Indexes run from zero, so a file with no attributes gives an empty view.
      For loopIndex = 0 To m.attributeCount - 1
         dr = dt.NewRow
         dr.Item(0) = m.getAttributeName(loopIndex)
         ' Each value is looked up by attribute name, not by index.
         dr.Item(1) = m.getItemInfo(m.getAttributeName(loopIndex))
         dt.Rows.Add(dr)
      Next


      Return New System.Data.DataView(dt)

   End Function

End Class
