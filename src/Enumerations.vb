''' <summary>
''' Enumerations that the forms share beside those of GeneralModule.
''' </summary>
Module Enumerations

    Enum TaskStatus
        Not_started = 0
        Started = 1
        finished = 2
    End Enum
    Enum CardSideEnum
        Front = 0
        Back = 1
    End Enum
    ''' <summary>
    ''' The pages of tbcCardTabs in their order.
    ''' </summary>
    Enum CardPropertiesTabIndex
        TEXT = 0
        IMAGES = 1
        AUDIO = 2
        TABLES = 3
        ACTIVE_REFERENCES = 4
        CLASSIFICATION = 5
    End Enum
    ''' <summary>
    ''' Where a search hit lies on a card.
    ''' </summary>
    Enum ResultIndexEditorElements
        TEXTFRONT = 0
        TEXTBACK = 1
        CATEGORY = 2
        TAG = 3
        TITLE = 4
        IMAGE_FRONT = 5
        IMAGE_BACK = 6
        AUDIO_FRONT = 7
        AUDIO_BACK = 8
        TABLE_FRONT = 9
        TABLE_BACK = 10
        REFERENCE_FRONT = 11
        REFERENCE_BACK = 12
    End Enum
    ''' <summary>
    ''' Images of imglstMenus shown in a list's column header.
    ''' </summary>
    Enum ManagerListViewHeaderImageIndexes
        SortUp = 3
        SortDown = 4
        NoSortArrow = 5
    End Enum
    Enum TbcManageFilesTabs
        UserDirectory = 0
        Downloads = 1
    End Enum
    Enum HelpEnum
        contents
        faq
        pro
    End Enum
    ''' <summary>
    ''' Slots of FileDialogSettings.
    ''' </summary>
    Enum DialogID
        CardFiles = 0
        SaveFiles = 1
        ImageFiles = 2
        AudioFiles = 3
        TaskFiles = 4
        ImportFiles = 5
    End Enum
    Enum ErrorNumber
        ManagerCannotCopyFile = 1040
        ManagerCannotMoveFile = 1041
        ManagerCannotCopyFolder = 1042
        ManagerCannotMoveFolder = 1043
    End Enum

End Module
