' Stand-in for DevExpress: further members the designers set or call that only keep look-and-feel
' settings (see Bag) or do nothing the program relies on.
Imports DevExpress.Utils

