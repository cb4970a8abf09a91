''' <summary>
''' Each member has an explicit value from 1 to 21; T015 and T016 follow the S-prefixed members at
''' 20 and 21.
''' </summary>
Friend Enum BLOG_TARGET_TYPE

    T001_Ameba = 1
    T002_LiveDoor = 2
    T003_FC2 = 3
    T004_Cocolog = 4
    T005_HatenaDiary = 5
    T006_Drecom = 6
    T007_Seesaa = 7
    T008_Yahoo = 8
    T009_DTI = 9
    T010_Yaplog = 10
    T011_Goo = 11
    T012_Excite = 12
    T013_Ninja = 13
    T014_JUGEM = 14
    S001_Mixi = 15
    S002_GREE = 16
    S003_Sexi = 17
    S004_Sexii = 18
    S005_PP = 19

    T015_MovableType = 20
    T016_HatenaBlog = 21

End Enum
