Partial Module Main

    ''' <summary>
    ''' Assigning a structure copies its fields, but array fields are references, so a copy shares
    ''' the same arrays.
    ''' </summary>
    Structure IndexEntryType
        Public Bookmark As String
        Public Keyword As String
        Public Chapter As String
        Public Page As Integer
        Public TopicGroup As Integer
        Public Topic As String
    End Structure

    Structure GroupOutlineSubSubGroupType
        Public Name As String
        Public ProcList As String                 'List of all procedures in subgroup
    End Structure

    Structure GroupOutlineSubGroupType
        Public Name As String                     'Name of subgroup
        Public ProcList As String                 'List of all procedures in subgroup
        Public NumSubSubGroups As Integer         'Num sub-subgroups in this subgroup
        ''' <summary>
        ''' The outline nests three levels: a group holds subgroups, and each subgroup holds
        ''' sub-subgroups.
        ''' </summary>
        Public SubSubGroup() As GroupOutlineSubSubGroupType
    End Structure

    Structure GroupOutlineGroupType
        Public Name As String                    'Name of group
        Public AllProcList As String             'List of all procedures in group
        Public NumSubGroups As Integer           'Num submenus in this group
        Public SubGroup() As GroupOutlineSubGroupType
    End Structure

    Structure GroupOutlineType
        Public NumGroups As Integer              'Num  groups in this menu system
        Public Group() As GroupOutlineGroupType
    End Structure

    Structure ChapterIndexType
        Public Title As String                   'Title at top of this page
        Public ProcNum As Integer                'main procedure number for this topic
        Public PDF As String                     'PDF file for topic, if not "" instead of gloPDFPath use this location
        Public PASSLongTitle As String           'Text for "Tips" show at top of page in html
        Public BookMarkNum As String             'Bookmark number
        ''' <summary>
        ''' Topics and ID start as Nothing and must be allocated with ReDim before any element is
        ''' assigned.
        ''' </summary>
        Public NumTopics As Integer              'Num Topics for this one chapter
        Public Topics() As String           '1 to NumParts(item), Topic title
        Public ID() As Integer
    End Structure

    ''' <summary>
    ''' The Num fields are kept separately from the arrays; nothing here ties a count to its array's
    ''' bounds.
    ''' </summary>
    Structure HelpIndexType
        Public TopicType As Integer
        Public NumOutlineGroups As Integer
        Public GroupOutline As GroupOutlineType
        Public NumChapters As Integer
        Public ChapterIndex() As ChapterIndexType   '0-chapters file index (HelpNumIndex.dat)
        Public NumTopics As Integer                 'Num topics in entire HELP file
        Public Topics() As String                   '1-NumTopics (item), Chapter title
        Public NumEntries As Integer
        Public Index() As IndexEntryType                            'NumEntries (item)'2-Alphabetized index in randomized file (HelpIndex.dat)'        
    End Structure

End Module
