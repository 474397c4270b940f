''' <summary>
''' Holds field maps for an order acknowledgement XML document as shared two-dimensional string
''' tables, one each for the order header, bill-to address, ship-to address and dealer. Each row is
''' (path, code, label): column 0 is an element path from the ORDER_ACKNOWLEDGEMENT root, column 1 a
''' three-letter field code and column 2 the display text. In the header, bill-to and ship-to
''' tables, row 0 is a section marker with an empty path, code HEADER and the section title, so code
''' that walks those rows must handle row 0 apart from the data rows.
''' </summary>
Public Class clsVars
    ''' <summary>
    ''' Twelve rows indexed as headerfields(row, column); GetLength(0) is 12 and GetLength(1) is 3,
    ''' so row 11 is the PIN entry. As Public Shared and not ReadOnly, the array is one instance for
    ''' the whole program and any caller can overwrite its cells.
    ''' </summary>
    Public Shared headerfields(,) As String = { _
                                    {"", "HEADER", "Selrilia Order Entry"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/IDENTITY/CUST_PO_NUMBER", "CON", "Purchase Order Number"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/PO_INFO/PO_AMOUNT", "POA", "PO List"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_SHIPMENTS/ORDER_SHIPMENT/NET_TOTAL", "PNT", "PO Net"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_SHIPMENTS/ORDER_SHIPMENT/SHIP_VIA", "VIA", "Ship Via"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/TERMS/FREIGHT_TERMS", "STE", "Shipping Terms"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/SPECIAL_QUOTE/SQ_NUMBER", "SQN", "Special Quote number (SQ#)"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/DATE_GENERATED_ON/DATE", "DAT", "Order Date"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/PO_INFO/ORDER_RECEIPT_DATE", "DAR", "Order Requested Date"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_SHIPMENTS/ORDER_SHIPMENT/SCHEDULED_SHIP_DATE", "DAS", "Order Requested Date -  Arrival or Ship"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/NOTES/SHIPPING_NOTES", "REM", "Comments"}, _
                                    {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/PO_INFO/PROMOTION_NUMBER", "PIN", "PIN Number"}}

    ''' <summary>
    ''' Ten rows. FNM and CMP both point at NAME_01, so one element is the source for two codes and
    ''' only column 1 tells those rows apart; CITY and PROVINCE_STATE carry the labels Address 3 and
    ''' Address 4.
    ''' </summary>
    Public Shared billtofields(,) As String = { _
                                        {"", "HEADER", "Bill To Address"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/NAME_01", "FNM", "First Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/NAME_02", "LNM", "Last Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/NAME_01", "CMP", "Company Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/STREET_01", "AD1", "Address 1"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/STREET_02", "AD2", "Address 2"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/CITY", "AD3", "Address 3"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/PROVINCE_STATE", "AD4", "Address 4"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/COUNTRY", "CNT", "Country"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/BILL_TO_ADDRESS/POSTAL_ZIP", "ZIP", "Zip Code"}}

    ''' <summary>
    ''' Mirrors billtofields row for row with the same codes, its paths switched to SHIP_TO_ADDRESS,
    ''' still under ORDER_BILLING, so a code names a field only together with the table it came
    ''' from.
    ''' </summary>
    Public Shared Shiptofields(,) As String = { _
                                        {"", "HEADER", "Ship To Address"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/NAME_01", "FNM", "First Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/NAME_02", "LNM", "Last Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/NAME_01", "CMP", "Company Name"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/STREET_01", "AD1", "Address 1"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/STREET_02", "AD2", "Address 2"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/CITY", "AD3", "Address 3"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/PROVINCE_STATE", "AD4", "Address 4"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/COUNTRY", "CNT", "Country"}, _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_BILLING/SHIP_TO_ADDRESS/POSTAL_ZIP", "ZIP", "Zip Code"}}

    ''' <summary>
    ''' A single row with no HEADER marker, so index 0 is already a data row; it reuses the code CMP
    ''' for the dealer name.
    ''' </summary>
    Public Shared Dealerfields(,) As String = { _
                                        {"/ORDER_ACKNOWLEDGEMENT/ORDER_HEADER/PO_INFO/DEALER_NAME", "CMP", "Company Name"}}


End Class
