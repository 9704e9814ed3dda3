Partial Public Module CreateAddingfile

    ''' <summary>
    ''' Builds all device-dictionary sections for the fixed table below and returns them as one
    ''' string. The function has no As clause, so its result is typed Object. Callers receive the
    ''' String inside it.
    ''' </summary>
    Public Function OtherParameter()

        ' RowMax serves as the write cursor while the table is filled and as the upper bound of
        ' the output loop afterwards. The table fills rows 0 through 299, so RowMax ends at 299
        ' and one slot, row 300, is still free. If a new block leaves out its increment, it
        ' overwrites the nine cells of the previous row, and that object disappears from the
        ' output without any error.
        Dim RowMax As Integer = 0
        ' TextVar collects the whole result. The loop only appends to it, and the function returns
        ' it unchanged, so the output is the sections concatenated in row order. It starts empty,
        ' so the text begins directly with the first "[" and has no leading blank line. Each "+"
        ' builds a new String holding everything written so far.
        Dim TextVar As String = ""
        ' The bounds are inclusive, so this holds 9 columns and 301 rows (0..300). Writing a row
        ' past 300 throws IndexOutOfRangeException. The columns are: 0 name, 1 access, 2 object
        ' type, 3 type code, 4 constant, 5 index as hex text, 6 subindex, 7 element count (0 for a
        ' single value), 8 PDO mapping flag.
        Dim VariablesMatrix(8, 300) As String
        ' RowMax always points at the last filled row, because each block increments it before
        ' writing. That is why the loop below runs To RowMax inclusive and never reads an empty
        ' row.
        RowMax = 0
        ' The first row goes straight into slot 0 before any increment, which is why this block
        ' has no "RowMax = RowMax + 1" line. In the loop, size "0" fails the array test. Subindex
        ' "0" is not "1", and the inner test fails on size, so the row lands in the plain branch.
        ' The result is "[1000]" with ParameterName=taurus_obj1000, DataType=7, AccessType=RO and
        ' PDOMapping=0.
        VariablesMatrix(0, RowMax) = "taurus_obj1000"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        ' Column 3 is not written out as it stands. The loop's If chain turns it into the DataType
        ' number, so code "5" here becomes DataType=7. The text must be numeric, because each test
        ' compares it with an Integer and converts it first.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1000"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' This row takes the same path as the one above and produces a single section "[1001]"
        ' with the same DataType, access and PDO values. Only the name and the index differ.
        VariablesMatrix(0, RowMax) = "taurus_obj1001"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1001"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1003[0]"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        ' Type code "0" maps to DataType=2. Because this is the subindex-0 row of an array, that
        ' DataType goes onto "[1003sub1]". The header "[1003]" and the "[1003sub0]" entry get
        ' their own fixed values.
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1003"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "1" is enough to open an array, so object 1003 becomes a header with SubNumber=1
        ' plus sub0 and sub1. Numerically 1 is not greater than 3, so sub1 is written by the Else
        ' branch of the size test, which emits the same seven lines as the If branch.
        VariablesMatrix(7, RowMax) = "1"
        VariablesMatrix(8, RowMax) = "0"

        ' This row repeats the name of the row above, but with subindex "1". The loop writes
        ' nothing for subindex-1 rows, so object 1003 gets its header, sub0 and sub1 only from the
        ' row above.
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1003[0]"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        ' Nothing from this row reaches the output, including its type code "5". Subindex "1"
        ' fails the array test and the ElseIf test. To change how 1003sub1 looks, edit the row
        ' above, whose name, type code and flags fill that section.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1003"
        VariablesMatrix(6, RowMax) = "1"
        VariablesMatrix(7, RowMax) = "1"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1005"
        ' The access text is copied into AccessType without any check. This row gives
        ' "AccessType=RW" under "[1005]", and any other text placed here would pass through as it
        ' is.
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1005"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1006"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Object 1006 comes out as the plain section "[1006]" with DataType=7 and AccessType=RW.
        ' No other row in the table uses index 1006, so the name is unique in the output.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1006"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj100C"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Type code "3" maps to DataType=6. "[100C]" therefore gets DataType=6, while its
        ' neighbours with code "5" get DataType=7.
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "100C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj100D"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "0" gives "[100D]" DataType=2 with AccessType=RW and PDOMapping=0.
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "100D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1014"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The index text in column 5 is pasted into the section name exactly as written, so "1014"
        ' yields "[1014]". It is never parsed as a number, so padding or extra characters here
        ' would appear in the bracketed name unchanged.
        VariablesMatrix(5, RowMax) = "1014"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' Size "4" with subindex "0" makes this row the start of array 1018. It writes [1018],
        ' [1018sub0], and [1018sub1] named Vendor_ID. The next three rows add sub2, sub3 and sub4.
        VariablesMatrix(0, RowMax) = "taurus_obj1018_Vendor_ID"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1018"
        VariablesMatrix(6, RowMax) = "0"
        ' Column 7 is written out as SubNumber, and it also decides whether a row takes the array
        ' or element branches. All four 1018 rows carry "4", but only this subindex-0 row writes
        ' it into the header. The later rows just need a size other than "0" to take the element
        ' branch.
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1018_Product_Code"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1018"
        ' Subindex "2" is pasted straight into the name, giving "[1018sub2]" with
        ' ParameterName=taurus_obj1018_Product_Code, DataType=7 and AccessType=RO. If the subindex
        ' were skipped or repeated, the output would show the same gap or duplicate.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1018_Revision_Number"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1018"
        ' With subindex "3", this row becomes "[1018sub3]". Its type code "5" gives DataType=7
        ' like the other 1018 entries.
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' This row belongs to the 1018 array through its index and subindex. Its name does not
        ' need to share the prefix of the other rows.
        VariablesMatrix(0, RowMax) = "serialNumber"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1018"
        ' Subindex "4" produces "[1018sub4]". This is the highest entry of the array, and it
        ' matches the SubNumber=4 that the Vendor_ID row wrote into the header.
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' Subindex "0" with size "2" makes this the header row for 1200. Its name is written as
        ' sub1, and the next row writes sub2.
        VariablesMatrix(0, RowMax) = "taurus_obj1200_COB_ID_Client_to_Server_Receive_SDO"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1200"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "2" is not greater than 3 numerically, so sub1 of 1200 comes from the Else branch.
        ' The output is "[1200]" with SubNumber=2, then "[1200sub0]", then "[1200sub1]" carrying
        ' this row's name with DataType=7 and AccessType=RO.
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1200_COB_ID_Server_to_Client_Transmit_SDO"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1200"
        ' Subindex "2" sends this row to the element branch, which writes "[1200sub2]" with this
        ' row's name, DataType=7 and PDOMapping=0.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' The 1400 group lists subindex 0, then 2 to 6. The sub0 row supplies sub1, so no table
        ' row is needed at subindex 1. The same layout repeats for 1401 to 1403 and for 1800 to
        ' 1803.
        VariablesMatrix(0, RowMax) = "taurus_obj1400_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' The type code on a subindex-0 row sets the DataType of the sub1 entry it writes, not the
        ' sub0 entry. Code "5" here makes "[1400sub1]" DataType=7.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        VariablesMatrix(6, RowMax) = "0"
        ' For 1400, SubNumber comes out as "6". The rows at subindexes 2 to 6 below complete the
        ' array, so the group produces eight sections: the header, sub0, and sub1 through sub6.
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1400_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Type code "0" gives "[1400sub2]" DataType=2. Across subindexes 2 to 6 the codes run 0,
        ' 3, 0, 3, 0, so those entries get DataType 2, 6, 2, 6, 2 in that order.
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1400_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Inhibit_Time carries type code "3", so "[1400sub3]" gets DataType=6 and AccessType=RW.
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1400_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1400_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        ' Event_Timer at subindex "5" becomes "[1400sub5]" with DataType=6, since its type code is
        ' "3".
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1400_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1400"
        ' SYNC_start_value at subindex "6" writes the last 1400 entry, "[1400sub6]", with
        ' DataType=2. The next row's subindex "0" starts the 1401 array right after it.
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1401 group repeats the 1400 layout under its own index text. Section names come only
        ' from column 5. If this column still read "1400" after copying, the output would contain
        ' a second set of 1400 sections rather than 1401.
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1401_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1401"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "1402" with subindex "0" and size "6" writes "[1402]" SubNumber=6, "[1402sub0]"
        ' and "[1402sub1]". The five rows that follow fill sub2 to sub6.
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1402_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1402"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1403 group works the same way. Its six rows produce "[1403]", sub0, and sub1 to
        ' sub6, with AccessType=RW on all of them.
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1403_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1403"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        ' Arrays list element [0] at subindex 0 and element [k] at subindex k+1. So here [1] lands
        ' on 1600sub2, and [0] lands on 1600sub1 through the header branch.
        VariablesMatrix(0, RowMax) = "taurus_obj1600[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1600"
        ' For 1600 the header gets SubNumber=2, and "[1600sub1]" carries
        ' ParameterName=taurus_obj1600[0]. The "[0]" in the name is plain text; the loop does not
        ' read element numbers from names.
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1600[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1600"
        ' Element [1] is listed at subindex "2", so it becomes "[1600sub2]" with DataType=7.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"


        '1601
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1601[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1601"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "3" for 1601 gives SubNumber=3. This row fills sub1 with element [0], and the two
        ' rows at subindexes 2 and 3 fill sub2 and sub3. Since 3 is not greater than 3, sub1 is
        ' written by the Else branch.
        VariablesMatrix(7, RowMax) = "3"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1601[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1601"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "3"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1601[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1601"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "3"
        VariablesMatrix(8, RowMax) = "0"

        '1602
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "8" for 1602 gives SubNumber=8. Sub1 comes from this row, and sub2 to sub8 come
        ' from the seven rows at subindexes 2 to 8. Since 8 is numerically greater than 3, sub1 is
        ' written by the If branch.
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1602[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1602"
        ' Element [7] sits at subindex "8", so it becomes "[1602sub8]", the highest entry that
        ' SubNumber=8 announces.
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        '1603
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "0"
        ' The 1603 group repeats the 1602 layout. It writes a header with SubNumber=8, sub0, and
        ' eight element sections, all with DataType=7.
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1603[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1603"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1800 group has the same layout and type codes as 1400. It writes "[1800]"
        ' SubNumber=6, sub0, and then sub1 to sub6 with DataTypes 7, 2, 6, 2, 6, 2.
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1800_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1800"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1801 group writes "[1801]" with SubNumber=6, followed by sub0 and sub1 to sub6, in
        ' the same way as 1800.
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1801_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1801"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1802 group follows the same pattern. Its sections come right after those of 1801
        ' because the rows are listed in that order.
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1802_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1802"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_COB_ID_used_by_PDO"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 1803 group closes the run of six-entry groups. Its "[1803sub6]" section comes
        ' directly before the 1A00 header in the output.
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_Transmission_Type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_Inhibit_Time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_Compatibility_Entry"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_Event_Timer"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1803_SYNC_start_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1803"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A00[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A00"
        VariablesMatrix(6, RowMax) = "0"
        ' Index "1A00" contains a letter. That is fine, because column 5 is only pasted as text
        ' and never converted. A letter in the type code column, by contrast, would throw in the
        ' loop's numeric comparison.
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A00[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A00"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A00[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A00"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A00[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A00"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "8" for 1A01 gives SubNumber=8. This row writes sub1 as element [0], and the rows
        ' at subindexes 2 to 8 write sub2 to sub8.
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A01[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A01"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        '1A02
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "0"
        ' The 1A02 group has the same eight-element layout as 1A01 and produces a header, sub0 and
        ' eight element sections.
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A02[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A02"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        '1A03
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "0"
        ' The 1A03 group writes the last of the four arrays in this run. It is followed by plain
        ' single sections starting at index 2000.
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "taurus_obj1A03[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "1A03"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "8"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar1_S32"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Type code "4" maps to DataType=4. With size "0", this row becomes the plain section
        ' "[2000]" with ParameterName=canVar1_S32.
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2000"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        ' The flag is copied as text, so "[2000]" ends with PDOMapping=1. Nothing limits it to "0"
        ' or "1".
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar2_U32"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "5" gives "[2001]" DataType=7.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2001"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar3_S16"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "2" maps to DataType=3 for "[2002]".
        VariablesMatrix(3, RowMax) = "2"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2002"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar4_U16"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "3" gives "[2003]" DataType=6 with AccessType=RW and PDOMapping=1.
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2003"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        ' The PDO flag is set per row. Here it also becomes the flag of the generated 2004sub0
        ' entry.
        VariablesMatrix(0, RowMax) = "canVar5_Array4F[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Type code "6" maps to DataType=8, so 2004sub1 through 2004sub4 all read DataType=8,
        ' while 2004sub0 keeps its fixed DataType. Size "4" is greater than 3, so sub1 is written
        ' by the If branch.
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2004"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar5_Array4F[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2004"
        ' Element [1] at subindex "2" becomes "[2004sub2]" with DataType=8 and PDOMapping=1, taken
        ' from this row's own flag.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar5_Array4F[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2004"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "canVar5_Array4F[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2004"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "4"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "custom_velocity_actual_value_S16"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "4" gives "[2005]" DataType=4, a plain section since size and subindex are both
        ' "0".
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2005"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "custom_position_actual_value_S16"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "2006" produces the single section "[2006]" with PDOMapping=1.
        VariablesMatrix(5, RowMax) = "2006"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        '2007
        RowMax = RowMax + 1
        ' A size of "10" still starts an array, because the text test checks only that it sorts
        ' after "0". The output has SubNumber=10, with elements [0] to [9] written to sub1 through
        ' sub10.
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "10" is numerically greater than 3, so sub1 of 2007 is written by the If branch,
        ' and the header reads SubNumber=10.
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[8]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        VariablesMatrix(6, RowMax) = "9"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_velocity[9]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2007"
        ' Element [9] is at subindex "10", and the subindex is pasted as decimal text, so the
        ' section name is "[2007sub10]".
        VariablesMatrix(6, RowMax) = "10"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "0"
        ' The 2008 group repeats the 2007 layout: SubNumber=10, sub0, and sub1 to sub10, all with
        ' DataType=8 from type code "6".
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[2]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[3]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[4]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[5]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[6]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[7]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "8"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[8]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "9"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "profile_10p_time[9]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2008"
        VariablesMatrix(6, RowMax) = "10"
        VariablesMatrix(7, RowMax) = "10"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ROStoreCmd"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "3" and flag "0" give "[2015]" DataType=6 and PDOMapping=0.
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2015"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ROStoreCode"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2016"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ROStoreVal"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "5" gives "[2017]" DataType=7.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2017"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "commandsFlags"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "201A" is pasted as it is, giving the section "[201A]" with DataType=6.
        VariablesMatrix(5, RowMax) = "201A"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "oscilloVar1"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "6" gives "[201C]" DataType=8. The three rows that follow do the same for 201D,
        ' 201E and 201F.
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "201C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "oscilloVar2"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "201D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "oscilloVar3"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "201E"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "oscilloVar4"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "201F"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' The names look like array elements, but with size "0" each of these four rows becomes a
        ' separate single object under its own index.
        VariablesMatrix(0, RowMax) = "virtualOscSel1_virtualOscSel2[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "0" and flag "1" give "[2020]" DataType=2 and PDOMapping=1.
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2020"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "virtualOscSel1_virtualOscSel2[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        ' These four rows stay separate because each has its own index text, 2020 to 2023. If two
        ' size-"0" rows shared an index, the output would hold two sections with the same
        ' bracketed name.
        VariablesMatrix(5, RowMax) = "2021"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "virtualOscSel3_virtualOscSel4[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2022"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "virtualOscSel3_virtualOscSel4[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2023"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        ' Size and subindex are both "0", so this is written as a single section [2042], not as an
        ' array.
        VariablesMatrix(0, RowMax) = "subindex2042_max_entry"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        ' Code "0" with RO access gives "[2042]" DataType=2, AccessType=RO and PDOMapping=0.
        VariablesMatrix(5, RowMax) = "2042"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "subindex2043_max_entry"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        ' Object 2043 follows the same path as 2042 and becomes one plain section with DataType=2.
        VariablesMatrix(5, RowMax) = "2043"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "s_pid_routines.states.statoTaraturaOld"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        ' The name is copied into ParameterName as it stands, dots included. This row therefore
        ' writes "ParameterName=s_pid_routines.states.statoTaraturaOld" under "[2044]".
        VariablesMatrix(5, RowMax) = "2044"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DL_EACommand"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2050"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        ' Code "3" and flag "1" give "[2050]" DataType=6 and PDOMapping=1.
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "s_ds402_fsa_data.ds402_local_signals"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2055"
        ' Object 2055 is written as "[2055]" with AccessType=RO, DataType=6 and PDOMapping=1.
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "hellcode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2056"
        VariablesMatrix(6, RowMax) = "0"
        ' Index "2056" produces the plain section "[2056]" with ParameterName=hellcode.
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        ' Rows are grouped by the index column, not by name. The DHheader rows below share index
        ' 2057 and fill sub6 and sub7 of this array.
        VariablesMatrix(0, RowMax) = "DL_EAheader.NErrors"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "7" gives "[2057]" SubNumber=7. Because 7 is greater than 3, sub1 is written by the
        ' If branch, with this row's name and DataType=7 from code "5".
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DL_EAheader.param1.OPcode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        ' Subindex "2" with code "0" gives "[2057sub2]" DataType=2. The element rows of 2057 all
        ' use code "0", unlike the sub1 row above.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DL_EAheader.param1.currentEntryIndex"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DL_EAheader.param2.EEPROMIndex"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DL_EAheader.param2.NValidErrors"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DHheader.param.DHramErrorsCounter"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        ' Although its name has a different prefix, this row's index "2057" and subindex "6" place
        ' it at "[2057sub6]".
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DHheader.param.DiagnosticRAMIndex"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2057"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "7" with code "3" makes "[2058sub1]" DataType=6. "[2058sub0]" keeps its fixed
        ' DataType.
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        ' CounterTimeStampS at subindex "3" becomes "[2058sub3]" with DataType=6.
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "DH_EAerrorEntries.HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2058"
        ' HoursOverflow at subindex "7" writes "[2058sub7]", the last entry that SubNumber=7
        ' announces.
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        ' Index 2059 has size "6". This row writes the header, sub0 and sub1, and the next five
        ' rows fill sub2 to sub6.
        VariablesMatrix(0, RowMax) = "TCTimeStamp.CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "6" is numerically greater than 3, so sub1 of 2059 comes from the If branch. All
        ' six 2059 rows carry code "3", so every element section reads DataType=6.
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TCTimeStamp.CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TCTimeStamp.HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TCTimeStamp.NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TCTimeStamp.NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TCTimeStamp.HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2059"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "6"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' Each ErrorLog entry is a separate array with its own index, from 205A through 2061, each
        ' with 7 subentries. Only this first entry sets PDO flag 1, which is also copied to
        ' 205Asub0.
        VariablesMatrix(0, RowMax) = "ErrorLog[0].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "7" gives "[205A]" SubNumber=7, and "[205Asub1]" carries
        ' ParameterName=ErrorLog[0].ErrorCode with DataType=6.
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        ' The flag is read per row. So "[205Asub2]" gets PDOMapping=0 here, while "[205Asub0]" and
        ' "[205Asub1]" of the same array carry 1.
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[0].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205A"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        ' A subindex-"0" row under a new index starts the next array straight away. Nothing closes
        ' the previous one, so the "[205B]" header follows "[205Asub7]" directly in the output.
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[1].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205B"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' ErrorLog[2] begins array 205C with the same seven-entry layout. Its flags are "0"
        ' throughout, so all its sections read PDOMapping=0.
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[2].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205C"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[3].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205D"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' ErrorLog[4] starts "[205E]" with SubNumber=7. Its rows at subindexes 2 to 7 fill
        ' "[205Esub2]" to "[205Esub7]".
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[4].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205E"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[5].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "205F"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "2060" continues the run after 205F. The loop does no hex arithmetic, so the index
        ' has to be typed out exactly on each of the seven rows.
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[6].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2060"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].ErrorCode"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' ErrorLog[7] opens "[2061]", the last of the eight error-log arrays, followed by sub0 and
        ' sub1 to sub7.
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].CounterTimeStampF"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].CounterTimeStampS"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].HighResolution"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].NumberOfStarts"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].NumberStartsOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "6"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "ErrorLog[7].HoursOverflow"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "2061"
        VariablesMatrix(6, RowMax) = "7"
        VariablesMatrix(7, RowMax) = "7"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "serialNumberFac"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Code "5" with RO access gives "[2062]" DataType=7, AccessType=RO and PDOMapping=0.
        VariablesMatrix(5, RowMax) = "2062"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "homing_ma_curentTh"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "206C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        ' Flag "1" gives "[206C]" PDOMapping=1, with DataType=7 from code "5".
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "dummyCAN"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "206D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "SensorlessSpeedRPM"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "6" gives "[207B]" DataType=8.
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "207B"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "TempHS_EXT"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "2081" becomes "[2081]" with DataType=8 and PDOMapping=1.
        VariablesMatrix(5, RowMax) = "2081"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        'profilo di moto
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_target_velocity"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "4" gives "[6042]" DataType=4 and PDOMapping=0.
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6042"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_demand"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6043"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_min_max_amount[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6046"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "2" for 6046 gives SubNumber=2. Sub1 is element [0] from this row via the Else
        ' branch, and sub2 is element [1] from the next row.
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_min_max_amount[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6046"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' The element rows of 6048 carry different type codes. Each subentry takes its DataType
        ' from its own row, while sub0 stays at the fixed 5.
        VariablesMatrix(0, RowMax) = "vl_velocity_acceleration_delta_speed"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6048"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_acceleration_delta_time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "3" on this element row gives "[6048sub2]" DataType=6, while "[6048sub1]" above got
        ' DataType=7 from code "5".
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6048"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_deceleration_delta_speed"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6049"
        ' The 6049 group has the same shape as 6048: "[6049sub1]" with DataType=7 from this row,
        ' then "[6049sub2]" with DataType=6.
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_deceleration_delta_time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6049"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_quickstop_delta_speed"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The 604A group repeats the 6048 pattern: header, sub0, sub1 with DataType=7 and sub2
        ' with DataType=6.
        VariablesMatrix(5, RowMax) = "604A"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_velocity_quickstop_delta_time"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "604A"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_set_point_factor[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Both 604B rows carry code "3", so "[604Bsub1]" and "[604Bsub2]" both read DataType=6.
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "604B"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_set_point_factor[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "604B"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_dimension_factor[0]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Both 604C elements use code "5", so sub1 and sub2 read DataType=7.
        VariablesMatrix(5, RowMax) = "604C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "vl_dimension_factor[1]"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "604C"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Modes_of_operation_display"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "1" maps to DataType=5, so "[6061]" gets DataType=5, AccessType=RO and
        ' PDOMapping=1.
        VariablesMatrix(3, RowMax) = "1"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6061"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_demand_value"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "4" gives "[6062]" DataType=4. The following RO rows for 6063, 6069 and 606B get
        ' the same DataType.
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6062"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_actual_internal_value"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6063"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_sensor_actual_value"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6069"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_demand_value"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "606B"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Home_offset"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "607C" produces "[607C]" with AccessType=RW, DataType=4 and PDOMapping=1.
        VariablesMatrix(5, RowMax) = "607C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        ' DECELERAZIONE DI QUICK STOP ....
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Quick_stop_deceleration"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Code "5" gives "[6085]" DataType=7.
        VariablesMatrix(5, RowMax) = "6085"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        ' TIPO DI PROFILO DI MOTO
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motion_profile_type"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "4" gives "[6086]" DataType=4.
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6086"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_notation_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "1" gives "[6089]" DataType=5. The rows for 608B and 608D below get the same value.
        VariablesMatrix(3, RowMax) = "1"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6089"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_dimention_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "6" gives "[608A]" DataType=8. The rows for 608C and 608E below get the same value.
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "608A"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_notation_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "1"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "608B"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_dimention_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "608C"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Acceleraion_notation_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "1"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "608D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Acceleraion_dimention_index"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "6"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "608E"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "position_factor_Numerator"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6093"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "2" gives "[6093]" SubNumber=2. Sub1 is position_factor_Numerator from this row,
        ' and sub2 is the next row.
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "position_factor_Feed_constant"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6093"
        ' Subindex "2" places Feed_constant at "[6093sub2]" with DataType=7.
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "acceleration_factor_Numerator"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6097"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "acceleration_factor_Divisor"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' The Divisor row fills "[6097sub2]". It is the second entry of a size-"2" array headed by
        ' the Numerator row above.
        VariablesMatrix(5, RowMax) = "6097"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"


        'HOME DEVICE
        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "dataMode.Homing_method"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "1" and flag "0" give "[6098]" DataType=5 and PDOMapping=0.
        VariablesMatrix(3, RowMax) = "1"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6098"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Homing_speeds_Speed_for_switch_search"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6099"
        ' Size "2" for 6099 makes this row the header source and sub1. The zero-search speed row
        ' below becomes "[6099sub2]".
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Homing_speeds_Speed_for_zero_search"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6099"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Homing_acceleration"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "609A"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        ' Index "609A" becomes "[609A]" with DataType=7 and PDOMapping=1.
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Max_acceleration"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Index "60C5" produces "[60C5]" with DataType=7. The next row does the same for 60C6.
        VariablesMatrix(5, RowMax) = "60C5"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Max_deceleration"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60C6"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"





        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Positive_torque_limit_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' Code "3" gives "[60E0]" DataType=6. The row for 60E1 below gets the same value.
        VariablesMatrix(5, RowMax) = "60E0"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Negative_torque_limit_value"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60E1"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Current_control_parameter_set_Current_regulator_P_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "2" maps to DataType=3, so "[60F6sub1]" and "[60F6sub2]" both read DataType=3.
        VariablesMatrix(3, RowMax) = "2"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60F6"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Current_control_parameter_set_Current_regulator_I_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "2"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60F6"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_control_parameter_set_Velocity_regulator_P_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "2"
        ' The 60F9 pair repeats the 60F6 layout: SubNumber=2, sub0, and two element sections with
        ' DataType=3.
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60F9"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Velocity_control_parameter_set_Velocity_regulator_I_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "2"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60F9"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "2"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        ' Array 60FB has size "5". This row fills sub0 and sub1, and the rows that follow fill
        ' sub2 to sub5 from their listed subindexes.
        VariablesMatrix(0, RowMax) = "Position_control_parameter_set_Position_regulator_P_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60FB"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_control_parameter_set_Position_regulator_I_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60FB"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_control_parameter_set_Position_regulator_D_gain"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "4"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60FB"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_control_parameter_set_Velocity_feed_forward_factor"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "5" gives "[60FBsub4]" DataType=7, which differs from sub1 to sub3 of the same
        ' array.
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60FB"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Position_control_parameter_set_Acceleration_feed_forward_factor"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "60FB"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"


        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motor_data_Continous_current_limit"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6410"
        VariablesMatrix(6, RowMax) = "0"
        ' Size "5" is greater than 3, so sub1 of 6410 comes from the If branch. It carries
        ' Motor_data_Continous_current_limit with DataType=6.
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motor_data_Output_current_limit"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6410"
        VariablesMatrix(6, RowMax) = "2"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motor_data_Pole_pair_number"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        ' Code "0" gives "[6410sub3]" DataType=2. The other 6410 entries read DataType=6.
        VariablesMatrix(3, RowMax) = "0"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6410"
        VariablesMatrix(6, RowMax) = "3"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motor_data_Maximal_speed_in_current_mode"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6410"
        VariablesMatrix(6, RowMax) = "4"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Motor_data_Thermal_time_constant_winding"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6410"
        VariablesMatrix(6, RowMax) = "5"
        VariablesMatrix(7, RowMax) = "5"
        VariablesMatrix(8, RowMax) = "0"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Supported_drive_modes"
        VariablesMatrix(1, RowMax) = "RO"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "5"
        VariablesMatrix(4, RowMax) = "0"
        ' Code "5" gives "[6502]" DataType=7, RO and PDOMapping=1.
        VariablesMatrix(5, RowMax) = "6502"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        ' Size "1" with subindex "0" still goes through the array branch. It produces [6200] with
        ' SubNumber=1, plus 6200sub0 and 6200sub1.
        VariablesMatrix(0, RowMax) = "digOutBytes"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        VariablesMatrix(5, RowMax) = "6200"
        VariablesMatrix(6, RowMax) = "0"
        ' Numerically 1 is not greater than 3, so "[6200sub1]" comes from the Else branch, with
        ' ParameterName=digOutBytes, DataType=6 and PDOMapping=1.
        VariablesMatrix(7, RowMax) = "1"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "Quick_stop_option_code"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' Sections come out in table order, not index order, so "[605A]" follows the 6200 sections
        ' in the text. Code "3" gives DataType=6.
        VariablesMatrix(5, RowMax) = "605A"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "halt_option_code"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' Object 605D becomes the plain section "[605D]" with DataType=6 and PDOMapping=1.
        VariablesMatrix(5, RowMax) = "605D"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"

        RowMax = RowMax + 1
        VariablesMatrix(0, RowMax) = "fault_reaction_option_code"
        VariablesMatrix(1, RowMax) = "RW"
        VariablesMatrix(2, RowMax) = "7"
        VariablesMatrix(3, RowMax) = "3"
        VariablesMatrix(4, RowMax) = "0"
        ' This is the last filled row, slot 299, and so RowMax's final value. It writes "[605E]"
        ' as the closing section of the output.
        VariablesMatrix(5, RowMax) = "605E"
        VariablesMatrix(6, RowMax) = "0"
        VariablesMatrix(7, RowMax) = "0"
        VariablesMatrix(8, RowMax) = "1"


        ' LL walks the rows from 0 to RowMax, one pass each. A subindex-0 row with a non-"0" size
        ' writes three sections (header, sub0, sub1). Any other row writes one, except a row with
        ' subindex "1", which writes none.
        Dim LL As Integer

        ' Sections are appended in table order. The header and sub0 of an array appear before its
        ' elements only because the subindex-0 row comes first in its group. Moving rows around
        ' reorders the output text.
        For LL = 0 To RowMax

            ' ASCType is reset for every row, so an unmatched type code never carries over the
            ' previous row's DataType.
            Dim ASCType As String = ""
            ' This compares a String with an Integer, which only compiles with Option Strict Off.
            ' The text is converted to a number, so a type code that is not numeric throws
            ' InvalidCastException. A numeric code outside 0..6 leaves ASCType empty, and the
            ' section gets an empty "DataType=" line.
            If VariablesMatrix(3, LL) = 0 Then
                ' An Integer assigned to a String becomes its text, so this row's DataType line
                ' reads "DataType=2". The other branches follow the same pattern; for example,
                ' type code 3 writes "DataType=6".
                ASCType = 2
            ElseIf VariablesMatrix(3, LL) = 1 Then
                ' Code 1 gives "DataType=5", used for example by 6061, 6089 and 6098.
                ASCType = 5
            ElseIf VariablesMatrix(3, LL) = 2 Then
                ' Code 2 gives "DataType=3", used for example by 2002 and both 60F6 entries.
                ASCType = 3
            ElseIf VariablesMatrix(3, LL) = 3 Then
                ' Code 3 gives "DataType=6", used for example by the Inhibit_Time and Event_Timer
                ' entries and all 2058 entries.
                ASCType = 6
            ElseIf VariablesMatrix(3, LL) = 4 Then
                ' Code 4 gives "DataType=4", used for example by 2000, 6042 and the first three
                ' 60FB entries.
                ASCType = 4
            ElseIf VariablesMatrix(3, LL) = 5 Then
                ' Code 5 gives "DataType=7". It is the most frequent code in this table.
                ASCType = 7
            ElseIf VariablesMatrix(3, LL) = 6 Then
                ' Code 6 gives "DataType=8", used for example by the 2004, 2007 and 2008 arrays
                ' and the 201C to 201F rows.
                ASCType = 8
            End If


            Select Case VariablesMatrix(5, LL)
                Case "1200"
            End Select

            ' Size and subindex are compared as text, not as numbers. Size "10" passes because '1'
            ' sorts after '0', and "0" fails. A row starts an array only when its size is not "0"
            ' and its subindex is exactly "0". That one row then writes the header, the sub0 entry
            ' and sub1.
            If VariablesMatrix(7, LL) > "0" And VariablesMatrix(6, LL) = "0" Then 'MATRICI
                'CALCOLO HIGH SUBINDEX
                TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "]" + vbNewLine
                ' SubNumber is copied from the size column as text. For 1018 this writes
                ' "SubNumber=4", and sub0 to sub4 follow: sub0 and sub1 from the Vendor_ID row,
                ' sub2 to sub4 from the next three rows.
                TextVar = TextVar + "SubNumber=" + VariablesMatrix(7, LL) + vbNewLine
                ' Every array header gets this same fixed ParameterName. Only the index in
                ' brackets tells the headers apart.
                TextVar = TextVar + "ParameterName=Nameinlist" + vbNewLine
                ' Every section ends with an empty line, which keeps each bracketed block separate
                ' in the output.
                TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine + vbNewLine

                ' The sub0 entry always gets DataType 5 and DefaultValue 0, whatever the element
                ' type is. Its access type and PDO flag come from the subindex-0 row. For example,
                ' the row at index 2058 gives "[2058sub0]" with RO and PDOMapping=0.
                TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "sub" + VariablesMatrix(6, LL) + "]" + vbNewLine
                ' The name is built from the index, giving for example
                ' "taurus_highestSubIndex_obj1018".
                TextVar = TextVar + "ParameterName=taurus_highestSubIndex_obj" + VariablesMatrix(5, LL) + vbNewLine
                ' ObjectType is copied from column 2 of the header row. Every row in this table
                ' holds "7" there, so each ObjectType line in the output reads 7.
                TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine
                TextVar = TextVar + "DataType=5" + vbNewLine
                ' Access comes from the subindex-0 row, so for example "[1018sub0]" reads RO and
                ' "[1400sub0]" reads RW.
                TextVar = TextVar + "AccessType=" + VariablesMatrix(1, LL) + vbNewLine
                TextVar = TextVar + "DefaultValue=0" + vbNewLine
                TextVar = TextVar + "PDOMapping=" + VariablesMatrix(8, LL) + vbNewLine + vbNewLine

                'MODIFICA
                If VariablesMatrix(7, LL) > 3 Then
                    ' Here "+" mixes a String with an Integer, so VB converts "0" to a number and
                    ' adds instead of joining text. The result is 1, and the section is named like
                    ' "[1018sub1]". Since this branch only runs for subindex "0", this section is
                    ' always sub1.
                    TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "sub" + CStr(VariablesMatrix(6, LL) + 1) + "]" + vbNewLine
                    ' The subindex-0 row's own name goes on sub1, not on sub0. So in the table,
                    ' element [0] is listed at subindex 0 and element [k] at subindex k+1.
                    TextVar = TextVar + "ParameterName=" + VariablesMatrix(0, LL) + vbNewLine
                    TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine
                    ' ASCType was computed from this same row's type code. So sub1 follows the
                    ' header row's code, for example DataType=7 for "[2057sub1]", even though the
                    ' 2057 element rows use code "0".
                    TextVar = TextVar + "DataType=" + ASCType + vbNewLine
                    TextVar = TextVar + "AccessType=" + VariablesMatrix(1, LL) + vbNewLine
                    TextVar = TextVar + "DefaultValue=0" + vbNewLine
                    ' Sub0 and sub1 both take their PDO flag from column 8 of this one row. For
                    ' 205A that puts PDOMapping=1 on both.
                    TextVar = TextVar + "PDOMapping=" + VariablesMatrix(8, LL) + vbNewLine + vbNewLine
                Else
                    ' This branch runs for sizes 1 to 3, for example 1003, 1200, 1600, 1601 and
                    ' 6200. It writes the same seven lines as the branch above, naming the section
                    ' sub1.
                    TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "sub" + CStr(VariablesMatrix(6, LL) + 1) + "]" + vbNewLine
                    TextVar = TextVar + "ParameterName=" + VariablesMatrix(0, LL) + vbNewLine
                    TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine
                    TextVar = TextVar + "DataType=" + ASCType + vbNewLine
                    TextVar = TextVar + "AccessType=" + VariablesMatrix(1, LL) + vbNewLine
                    TextVar = TextVar + "DefaultValue=0" + vbNewLine
                    ' After this line, the array-start row has added three sections and the loop
                    ' moves on to the next row.
                    TextVar = TextVar + "PDOMapping=" + VariablesMatrix(8, LL) + vbNewLine + vbNewLine
                End If

                'FINE MODIFICA
                If VariablesMatrix(6, LL) = "1" Then
                    LL = LL + 1
                End If

            ElseIf VariablesMatrix(6, LL) <> "1" Then


                ' This test runs only after the array test failed on a row whose subindex is not
                ' "1". For example, Product_Code at 1018 (size "4", subindex "2") takes the
                ' element branch, while a size-"0", subindex-"0" row such as 1000 falls to the
                ' Else. And evaluates both comparisons, which has no side effects here.
                If VariablesMatrix(7, LL) > "0" And VariablesMatrix(6, LL) <> "0" Then 'MATRICI DELTA ALLEGATO

                    ' Later elements keep the subindex from the table unchanged, with no +1 shift.
                    ' For example, the row at 1018 with subindex "2" becomes "[1018sub2]".
                    ' Elements are not checked against the declared size.
                    TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "sub" + VariablesMatrix(6, LL) + "]" + vbNewLine
                    ' The element keeps its own name, for example
                    ' "ParameterName=taurus_obj1018_Product_Code" under "[1018sub2]".
                    TextVar = TextVar + "ParameterName=" + VariablesMatrix(0, LL) + vbNewLine
                    TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine
                    ' An element's DataType comes from its own row, which is why 6048sub2 reads 6
                    ' while 6048sub1 reads 7.
                    TextVar = TextVar + "DataType=" + ASCType + vbNewLine
                    TextVar = TextVar + "AccessType=" + VariablesMatrix(1, LL) + vbNewLine
                    TextVar = TextVar + "DefaultValue=0" + vbNewLine
                    ' The flag is read from this element's own row, not from the array's
                    ' subindex-0 row.
                    TextVar = TextVar + "PDOMapping=" + VariablesMatrix(8, LL) + vbNewLine + vbNewLine

                Else  'VARIABILI SEMPLICI E VARIABILI ALLEGATO
                    ' This section uses the index alone, so any subindex on the row is dropped. A
                    ' size-"0" row with a subindex other than "0" or "1" would also end up here,
                    ' under the bare index.
                    TextVar = TextVar + "[" + VariablesMatrix(5, LL) + "]" + vbNewLine
                    ' Plain sections carry the row's own name, for example
                    ' "ParameterName=canVar1_S32" under "[2000]".
                    TextVar = TextVar + "ParameterName=" + VariablesMatrix(0, LL) + vbNewLine
                    TextVar = TextVar + "ObjectType=" + VariablesMatrix(2, LL) + vbNewLine
                    ' For example, "[6061]" gets "DataType=5" here from type code "1".
                    TextVar = TextVar + "DataType=" + ASCType + vbNewLine
                    TextVar = TextVar + "AccessType=" + VariablesMatrix(1, LL) + vbNewLine
                    ' Every section written here has a default value of 0; the table has no column
                    ' for defaults.
                    TextVar = TextVar + "DefaultValue=0" + vbNewLine
                    ' The closing blank line separates this section from the next one, whichever
                    ' branch writes that one.
                    TextVar = TextVar + "PDOMapping=" + VariablesMatrix(8, LL) + vbNewLine + vbNewLine

                End If
            End If
        Next LL


        ' The text is built with plain string concatenation in the same order as the table.
        Return TextVar

    End Function

End Module
