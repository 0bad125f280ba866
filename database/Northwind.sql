-- Northwind sample database (SQLite): schema and seed data shared by every Entity Framework part
-- and by the stand-ins. Tables and columns are those the parts' entity classes map.
-- Orders.OrderID is auto-numbered (INTEGER PRIMARY KEY); other integer columns are declared int.
PRAGMA foreign_keys = ON;

CREATE TABLE Categories (
    CategoryID int NOT NULL PRIMARY KEY,
    CategoryName nvarchar(15) NOT NULL,
    Description nvarchar(1000) NULL,
    Picture blob NULL
);

CREATE TABLE Products (
    ProductID int NOT NULL PRIMARY KEY,
    ProductName nvarchar(40) NOT NULL,
    SupplierID int NULL,
    CategoryID int NULL REFERENCES Categories (CategoryID),
    QuantityPerUnit nvarchar(20) NULL,
    UnitPrice decimal(19,4) NULL DEFAULT 0,
    UnitsInStock smallint NULL DEFAULT 0,
    UnitsOnOrder smallint NULL DEFAULT 0,
    ReorderLevel smallint NULL DEFAULT 0,
    Discontinued bit NOT NULL DEFAULT 0
);

CREATE TABLE Customers (
    CustomerID nchar(5) NOT NULL PRIMARY KEY,
    CompanyName nvarchar(40) NOT NULL,
    ContactName nvarchar(30) NULL,
    ContactTitle nvarchar(30) NULL,
    Address nvarchar(60) NULL,
    City nvarchar(15) NULL,
    Region nvarchar(15) NULL,
    PostalCode nvarchar(10) NULL,
    Country nvarchar(15) NULL,
    Phone nvarchar(24) NULL,
    Fax nvarchar(24) NULL
);

CREATE TABLE Orders (
    OrderID INTEGER PRIMARY KEY,
    CustomerID nchar(5) NULL REFERENCES Customers (CustomerID),
    EmployeeID int NULL,
    OrderDate datetime NULL,
    RequiredDate datetime NULL,
    ShippedDate datetime NULL,
    ShipVia int NULL,
    Freight decimal(19,4) NULL DEFAULT 0,
    ShipName nvarchar(40) NULL,
    ShipAddress nvarchar(60) NULL,
    ShipCity nvarchar(15) NULL,
    ShipRegion nvarchar(15) NULL,
    ShipPostalCode nvarchar(10) NULL,
    ShipCountry nvarchar(15) NULL
);

CREATE TABLE "Order Details" (
    OrderID int NOT NULL REFERENCES Orders (OrderID) ON DELETE CASCADE,
    ProductID int NOT NULL REFERENCES Products (ProductID),
    UnitPrice decimal(19,4) NOT NULL DEFAULT 0,
    Quantity smallint NOT NULL DEFAULT 1,
    Discount real NOT NULL DEFAULT 0,
    PRIMARY KEY (OrderID, ProductID)
);

INSERT INTO Categories (CategoryID, CategoryName, Description) VALUES
    (1, 'Beverages', 'Soft drinks, coffees, teas, beers, and ales'),
    (2, 'Condiments', 'Sweet and savory sauces, relishes, spreads, and seasonings'),
    (3, 'Confections', 'Desserts, candies, and sweet breads'),
    (4, 'Dairy Products', 'Cheeses');

INSERT INTO Products (ProductID, ProductName, SupplierID, CategoryID, QuantityPerUnit, UnitPrice, UnitsInStock, UnitsOnOrder, ReorderLevel, Discontinued) VALUES
    (1, 'Chai', 1, 1, '10 boxes x 20 bags', 18.00, 39, 0, 10, 0),
    (2, 'Chang', 1, 1, '24 - 12 oz bottles', 19.00, 17, 40, 25, 0),
    (3, 'Aniseed Syrup', 1, 2, '12 - 550 ml bottles', 10.00, 13, 70, 25, 0),
    (4, 'Chef Anton''s Cajun Seasoning', 2, 2, '48 - 6 oz jars', 22.00, 53, 0, 0, 0),
    (6, 'Grandma''s Boysenberry Spread', 3, 2, '12 - 8 oz jars', 25.00, 120, 0, 25, 0),
    (11, 'Queso Cabrales', 5, 4, '1 kg pkg.', 21.00, 22, 30, 30, 0),
    (12, 'Queso Manchego La Pastora', 5, 4, '10 - 500 g pkgs.', 38.00, 86, 0, 0, 0),
    (16, 'Pavlova', 7, 3, '32 - 500 g boxes', 17.45, 29, 0, 10, 0),
    (19, 'Teatime Chocolate Biscuits', 8, 3, '10 boxes x 12 pieces', 9.20, 25, 0, 5, 0),
    (20, 'Sir Rodney''s Marmalade', 8, 3, '30 gift boxes', 81.00, 40, 0, 0, 0),
    (38, 'Cote de Blaye', 18, 1, '12 - 75 cl bottles', 263.50, 17, 0, 15, 0),
    (43, 'Ipoh Coffee', 20, 1, '16 - 500 g tins', 46.00, 17, 10, 25, 0);

INSERT INTO Customers (CustomerID, CompanyName, ContactName, ContactTitle, Address, City, Region, PostalCode, Country, Phone, Fax) VALUES
    ('ALFKI', 'Alfreds Futterkiste', 'Maria Anders', 'Sales Representative', 'Obere Str. 57', 'Berlin', NULL, '12209', 'Germany', '030-0074321', '030-0076545'),
    ('ANATR', 'Ana Trujillo Emparedados y helados', 'Ana Trujillo', 'Owner', 'Avda. de la Constitucion 2222', 'Mexico D.F.', NULL, '05021', 'Mexico', '(5) 555-4729', '(5) 555-3745'),
    ('ANTON', 'Antonio Moreno Taqueria', 'Antonio Moreno', 'Owner', 'Mataderos 2312', 'Mexico D.F.', NULL, '05023', 'Mexico', '(5) 555-3932', NULL),
    ('AROUT', 'Around the Horn', 'Thomas Hardy', 'Sales Representative', '120 Hanover Sq.', 'London', NULL, 'WA1 1DP', 'UK', '(171) 555-7788', '(171) 555-6750'),
    ('BERGS', 'Berglunds snabbkop', 'Christina Berglund', 'Order Administrator', 'Berguvsvagen 8', 'Lulea', NULL, 'S-958 22', 'Sweden', '0921-12 34 65', '0921-12 34 67');

INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, RequiredDate, ShippedDate, ShipVia, Freight, ShipName, ShipAddress, ShipCity, ShipRegion, ShipPostalCode, ShipCountry) VALUES
    (10278, 'BERGS', 8, '1996-08-12 00:00:00', '1996-09-09 00:00:00', '1996-08-16 00:00:00', 2, 92.69, 'Berglunds snabbkop', 'Berguvsvagen 8', 'Lulea', NULL, 'S-958 22', 'Sweden'),
    (10308, 'ANATR', 7, '1996-09-18 00:00:00', '1996-10-16 00:00:00', '1996-09-24 00:00:00', 3, 1.61, 'Ana Trujillo Emparedados y helados', 'Avda. de la Constitucion 2222', 'Mexico D.F.', NULL, '05021', 'Mexico'),
    (10355, 'AROUT', 6, '1996-11-15 00:00:00', '1996-12-13 00:00:00', '1996-11-20 00:00:00', 1, 41.95, 'Around the Horn', 'Brook Farm Stratford St. Mary', 'Colchester', 'Essex', 'CO7 6JX', 'UK'),
    (10365, 'ANTON', 3, '1996-11-27 00:00:00', '1996-12-25 00:00:00', '1996-12-02 00:00:00', 2, 22.00, 'Antonio Moreno Taqueria', 'Mataderos 2312', 'Mexico D.F.', NULL, '05023', 'Mexico'),
    (10643, 'ALFKI', 6, '1997-08-25 00:00:00', '1997-09-22 00:00:00', '1997-09-02 00:00:00', 1, 29.46, 'Alfreds Futterkiste', 'Obere Str. 57', 'Berlin', NULL, '12209', 'Germany'),
    (10692, 'ALFKI', 4, '1997-10-03 00:00:00', '1997-10-31 00:00:00', '1997-10-13 00:00:00', 2, 61.02, 'Alfreds Futterkiste', 'Obere Str. 57', 'Berlin', NULL, '12209', 'Germany');

INSERT INTO "Order Details" (OrderID, ProductID, UnitPrice, Quantity, Discount) VALUES
    (10278, 4, 22.00, 15, 0),
    (10278, 12, 38.00, 16, 0),
    (10308, 3, 10.00, 5, 0),
    (10308, 16, 17.45, 1, 0),
    (10355, 20, 81.00, 25, 0),
    (10365, 11, 21.00, 24, 0),
    (10643, 2, 19.00, 15, 0.25),
    (10643, 43, 46.00, 21, 0.25),
    (10692, 6, 25.00, 20, 0);
