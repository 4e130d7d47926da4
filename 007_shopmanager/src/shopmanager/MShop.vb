' Holds the shared shop and employee objects; forms query through Shop.
Namespace ShopManager
Module MShop
    Public Shop As CShop, Employee As CEmployee
End Module
End Namespace
