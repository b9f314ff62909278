' Builds ledger-entry fragments for an XML document through the shared late-bound writer
' `writerl`, using XmlWriter-style start, string and end calls. Each method opens one
' ALLLEDGERENTRIES.LIST element and closes it before returning. This leaves the writer at the
' depth where it started, so a caller can make several calls in a row inside an enclosing element
' it has already opened. The two ledger variants add a nested BILLALLOCATIONS.LIST, while the
' sales variant writes neither narration nor bill allocation.
Partial Class tally
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, so it is Object and every call on it is late-bound; it must be
    ''' assigned an open writer before any method here runs.
    ''' </summary>
    Dim writerl
    ''' <summary>
    ''' Untyped parameters are Object, so `isd` and `amt` arrive as whatever the caller passes and
    ''' reach WriteString through late binding.
    ''' </summary>
    Private Sub ledgerentry(ByVal nar, ByVal lname, ByVal isd, ByVal amt, ByVal bname)
        writerl.WriteStartElement("ALLLEDGERENTRIES.LIST")
        writerl.WriteStartElement("NARRATION")
        writerl.WriteString(nar)
        writerl.WriteEndElement()
        writerl.WriteStartElement("LEDGERNAME")
        writerl.WriteString(lname)
        writerl.WriteEndElement()
        ' Written with no content, producing an empty GSTCLASS element.
        writerl.WriteStartElement("GSTCLASS")
        writerl.WriteEndElement()
        writerl.WriteStartElement("LEDGERFROMITEM")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("REMOVEZEROENTRIES")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISDEEMEDPOSITIVE")
        writerl.WriteString(isd)
        writerl.WriteEndElement()
        writerl.WriteStartElement("AMOUNT")
        writerl.WriteString(amt)
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISPARTYLEDGER")
        writerl.WriteString("YES")
        writerl.WriteEndElement()
        ' The same `amt` is written again inside this allocation, so the single bill reference
        ' always carries the whole entry amount.
        writerl.WriteStartElement("BILLALLOCATIONS.LIST")
        writerl.WriteStartElement("NAME")
        writerl.WriteString(bname)
        writerl.WriteEndElement()
        writerl.WriteStartElement("BILLTYPE")
        writerl.WriteString("New Ref")
        writerl.WriteEndElement()
        writerl.WriteStartElement("AMOUNT")
        writerl.WriteString(amt)
        writerl.WriteEndElement()
        ' WriteEndElement closes the innermost open element, so this closes BILLALLOCATIONS.LIST
        ' and the next call closes the entry; swapping or dropping one unbalances the document.
        writerl.WriteEndElement()
        writerl.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Same output as ledgerentry plus BILLCREDITPERIOD from `idt`, placed between the bill NAME
    ''' and BILLTYPE.
    ''' </summary>
    Private Sub ledgerentry1(ByVal nar, ByVal lname, ByVal isd, ByVal amt, ByVal bname, ByVal idt)
        writerl.WriteStartElement("ALLLEDGERENTRIES.LIST")
        writerl.WriteStartElement("NARRATION")
        writerl.WriteString(nar)
        writerl.WriteEndElement()
        writerl.WriteStartElement("LEDGERNAME")
        writerl.WriteString(lname)
        writerl.WriteEndElement()
        writerl.WriteStartElement("GSTCLASS")
        writerl.WriteEndElement()
        writerl.WriteStartElement("LEDGERFROMITEM")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("REMOVEZEROENTRIES")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISDEEMEDPOSITIVE")
        writerl.WriteString(isd)
        writerl.WriteEndElement()
        writerl.WriteStartElement("AMOUNT")
        writerl.WriteString(amt)
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISPARTYLEDGER")
        writerl.WriteString("YES")
        writerl.WriteEndElement()
        writerl.WriteStartElement("BILLALLOCATIONS.LIST")
        writerl.WriteStartElement("NAME")
        writerl.WriteString(bname)
        writerl.WriteEndElement()
        writerl.WriteStartElement("BILLCREDITPERIOD")
        writerl.WriteString(idt)
        writerl.WriteEndElement()
        writerl.WriteStartElement("BILLTYPE")
        writerl.WriteString("New Ref")
        writerl.WriteEndElement()
        writerl.WriteStartElement("AMOUNT")
        writerl.WriteString(amt)
        writerl.WriteEndElement()
        writerl.WriteEndElement()
        writerl.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes no NARRATION or BILLALLOCATIONS.LIST, yet still marks the entry as a party ledger.
    ''' </summary>
    Private Sub salesentry(ByVal lname, ByVal isd, ByVal amt)
        writerl.WriteStartElement("ALLLEDGERENTRIES.LIST")
        writerl.WriteStartElement("LEDGERNAME")
        writerl.WriteString(lname)
        writerl.WriteEndElement()
        writerl.WriteStartElement("GSTCLASS")
        writerl.WriteEndElement()
        writerl.WriteStartElement("LEDGERFROMITEM")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("REMOVEZEROENTRIES")
        writerl.WriteString("NO")
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISDEEMEDPOSITIVE")
        writerl.WriteString(isd)
        writerl.WriteEndElement()
        writerl.WriteStartElement("AMOUNT")
        writerl.WriteString(amt)
        writerl.WriteEndElement()
        writerl.WriteStartElement("ISPARTYLEDGER")
        writerl.WriteString("YES")
        writerl.WriteEndElement()
        ' Closes ALLLEDGERENTRIES.LIST, returning the writer to the caller's depth.
        writerl.WriteEndElement()
    End Sub
End Class
