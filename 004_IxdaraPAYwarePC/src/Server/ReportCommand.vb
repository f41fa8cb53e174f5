' Thirteen report request kinds, from SUMMARY at 0 through DECRYPT at 12.
Imports System.Xml.Serialization

Namespace Server
Public Enum ReportCommand
    SUMMARY
    DETAIL
    THREAD
    PRESETTLE
    POSTSETTLE
    USERCONFIG
    TRANSEARCH
    HISTORY
    CUSTOMER
    CUSTOMERTRAN
    AUDIT
    CUSTOMREPORT
    DECRYPT
End Enum
End Namespace
