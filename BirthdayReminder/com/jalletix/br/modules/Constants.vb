' Names and numbers shared by the rest of the program: the database file, table and column names,
' the spreadsheet columns of the import template, grid column positions, captions and widths, date
' formats, file paths, and log priorities. Each group of values is meant to be used together, so
' changing one number can shift a layout or a column read elsewhere.
Option Strict On
Imports System

Namespace com.jalletix.br.modules

Public Class Constants
    'Database
    Public Const DATABASE_NAME As String = "\Database\birthday.mdb"
    ''' <summary>
    ''' Table and column names for the database file above; renaming one only works if the database
    ''' file is renamed to match.
    ''' </summary>
    Public Const BIRTHDAY_TABLE_NAME As String = "BIRTHDAY"
    Public Const BIRTHDAY_PERSON_ID_COLUMN As String = "PersonId"
    Public Const BIRTHDAY_NAME_COLUMN As String = "Name"
    Public Const BIRTHDAY_DATE_COLUMN As String = "Date"
    Public Const BIRTHDAY_CONTACT_NO_COLUMN As String = "ContactNo"
    Public Const BIRTHDAY_EMAIL_COLUMN As String = "Email"
    Public Const BIRTHDAY_EVENT_TYPE_COLUMN As String = "EventType"
    Public Const BIRTHDAY_PHOTO_COLUMN As String = "Photo"
    Public Const BIRTHDAY_REMIND_ON_COLUMN As String = "RemindOn"

    'IMPORT
    Public Const NAME_COLUMN As Integer = 1
    Public Const EVENT_TYPE_COLUMN As Integer = 2
    Public Const BIRTHDATE_COLUMN As Integer = 3
    Public Const CELL_NO_COLUMN As Integer = 4
    Public Const EMAIL_COLUMN As Integer = 5
    Public Const PHOTO_COLUMN As Integer = 6

    ''' <summary>
    ''' Positions 1 to 7 in one grid, with ID at 1 and email at 2; each index has a matching _DESC
    ''' caption and _WIDTH below, so the three groups must stay aligned.
    ''' </summary>
    Public Const VICINITY_NAME_INDEX As Integer = 3
    Public Const VICINITY_EVENT_TYPE_INDEX As Integer = 4
    Public Const VICINITY_DATE_INDEX As Integer = 5
    Public Const VICINITY_CELL_INDEX As Integer = 6
    Public Const VICINITY_PHOTO_INDEX As Integer = 7

    Public Const VICINITY_EMAIL_INDEX As Integer = 2
    Public Const VICINITY_ID_INDEX As Integer = 1

    'Vicinity
    Public Const VICINITY_NAME_DESC As String = "Name"
    Public Const VICINITY_EVENT_TYPE_DESC As String = "Event"
    Public Const VICINITY_DATE_DESC As String = "Date"
    Public Const VICINITY_CELL_DESC As String = "Contact No."
    Public Const VICINITY_PHOTO_DESC As String = ""
    Public Const VICINITY_EMAIL_DESC As String = "Email"
    Public Const VICINITY_ID_DESC As String = ""

    Public Const VICINITY_NAME_WIDTH As Integer = 100
    Public Const VICINITY_EVENT_TYPE_WIDTH As Integer = 70
    Public Const VICINITY_DATE_WIDTH As Integer = 40
    Public Const VICINITY_CELL_WIDTH As Integer = 103
    Public Const VICINITY_PHOTO_WIDTH As Integer = 150
    Public Const VICINITY_EMAIL_WIDTH As Integer = 150
    Public Const VICINITY_ID_WIDTH As Integer = 150

    'Update
    Public Const UPDATE_NAME_INDEX As Integer = 1
    Public Const UPDATE_DATE_INDEX As Integer = 3
    Public Const UPDATE_ID_INDEX As Integer = 2
    Public Const UPDATE_NAME_DESC As String = "Name"
    Public Const UPDATE_DATE_DESC As String = "Date"
    Public Const UPDATE_ID_DESC As String = ""

    Public Const UPDATE_NAME_WIDTH As Integer = 150
    Public Const UPDATE_DATE_WIDTH As Integer = 50
    Public Const UPDATE_ID_WIDTH As Integer = 80

    'Date format
    Public Const DISPLAY_DATE_FORMAT As String = "dd-MMM"
    Public Const DATABASE_DATE_FORMAT As String = "dd-mmm"
    Public Const TIME_FORMAT As String = "HH:MM:SS"
    ''' <summary>
    ''' These paths start with a backslash, so they read as relative to a folder path placed before
    ''' them.
    ''' </summary>
    Public Const PHOTO_DATABASE_PATH As String = "\database\"
    Public Const DEFAULT_PHOTO As String = "\Database\default.jpg"
    Public Const IMAGES_PATH As String = "\images\"
    Public Const GREETINGS_PATH As String = "\mail\greetings\"
    Public Const ALERT_SOUND_FILE As String = "\Database\alert.wav"
    Public Const MAIL_TEMPLATE As String = "\mail\template.htm"
    ''' <summary>
    ''' The braces mark the {EventType} and {Username} placeholders inside the subject text.
    ''' </summary>
    Public Const MAIL_SUBJECT As String = "{EventType} Wishes from {Username}"
    Public Const HEADER_HEIGHT As Integer = 20
    Public Const OUTLOOK_CONTACTS As String = "Outlook Contacts"
    Public Const EXCEL_SHEET As String = "Excel Sheet"
    ''' <summary>
    ''' A lower number means a higher priority: errors are 1 and info is 3.
    ''' </summary>
    Public Const ERROR_PRIORITY As Integer = 1
    Public Const WARNING_PRIORITY As Integer = 2
    Public Const INFO_PRIORITY As Integer = 3
    Public Const LOG_FILE As String = "birthdayReminder.log"

End Class
End Namespace
