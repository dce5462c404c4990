-- ASPNETKIT database: the tables and columns that the programs' SQL and typed datasets name, and a
-- small sample set (customers, employees with their posts, products with prices and stock, and
-- orders not shipped, shipped, and shipped and billed).
CREATE TABLE Employees (
    EmployeeID int NOT NULL PRIMARY KEY,
    Name varchar(50) NOT NULL,
    Post varchar(50) NOT NULL
);

CREATE TABLE Customers (
    CustomerID int NOT NULL PRIMARY KEY,
    CustomerName varchar(100) NOT NULL,
    ContactName varchar(50),
    Title varchar(50),
    Post varchar(10),
    Address varchar(200),
    Phone varchar(20),
    Fax varchar(20),
    EMail varchar(100),
    EmployeeID int REFERENCES Employees (EmployeeID)
);

CREATE TABLE Products (
    ProductID int NOT NULL PRIMARY KEY,
    ProductName varchar(100) NOT NULL,
    Price money NOT NULL,
    Stock int NOT NULL
);

CREATE TABLE Orders (
    OrderID uniqueidentifier NOT NULL PRIMARY KEY,
    CustomerID int NOT NULL REFERENCES Customers (CustomerID),
    EmployeeID int NOT NULL REFERENCES Employees (EmployeeID),
    OrderDate datetime NOT NULL,
    ShipDate datetime,
    BillDate datetime
);

CREATE TABLE [Order Details] (
    OrderID uniqueidentifier NOT NULL REFERENCES Orders (OrderID),
    ProductID int NOT NULL REFERENCES Products (ProductID),
    Quantity int NOT NULL,
    Price money NOT NULL,
    PRIMARY KEY (OrderID, ProductID)
);

INSERT INTO Employees (EmployeeID, Name, Post) VALUES (1, 'Taro Yamada', 'Sales');
INSERT INTO Employees (EmployeeID, Name, Post) VALUES (2, 'Hanako Suzuki', 'Sales');
INSERT INTO Employees (EmployeeID, Name, Post) VALUES (3, 'Jiro Tanaka', 'Shipping');
INSERT INTO Employees (EmployeeID, Name, Post) VALUES (4, 'Keiko Sato', 'Accounting');

INSERT INTO Customers (CustomerID, CustomerName, ContactName, Title, Post, Address, Phone, Fax, EMail, EmployeeID)
    VALUES (1, 'Sakura Trading', 'Ichiro Kato', 'Purchasing Manager', '100-0001', '1-1 Chiyoda, Chiyoda-ku, Tokyo', '03-1111-2222', '03-1111-2223', 'kato@sakura.example', 1);
INSERT INTO Customers (CustomerID, CustomerName, ContactName, Title, Post, Address, Phone, Fax, EMail, EmployeeID)
    VALUES (2, 'Minato Foods', 'Yuko Ito', 'Buyer', '530-0001', '2-2 Umeda, Kita-ku, Osaka', '06-3333-4444', '06-3333-4445', 'ito@minato.example', 2);
INSERT INTO Customers (CustomerID, CustomerName, ContactName, Title, Post, Address, Phone, Fax, EMail, EmployeeID)
    VALUES (3, 'Kita Stores', 'Ken Watanabe', 'Owner', '060-0001', '3-3 Kita 1-jo, Chuo-ku, Sapporo', '011-555-6666', '011-555-6667', 'ken@kita.example', 1);

INSERT INTO Products (ProductID, ProductName, Price, Stock) VALUES (1, 'Green Tea 500ml', 120.50, 200);
INSERT INTO Products (ProductID, ProductName, Price, Stock) VALUES (2, 'Rice Crackers', 250, 150);
INSERT INTO Products (ProductID, ProductName, Price, Stock) VALUES (3, 'Instant Ramen', 98, 300);
INSERT INTO Products (ProductID, ProductName, Price, Stock) VALUES (4, 'Soy Sauce 1l', 380.75, 80);
INSERT INTO Products (ProductID, ProductName, Price, Stock) VALUES (5, 'Miso Paste', 420, 60);

-- Not shipped
INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipDate, BillDate)
    VALUES ('5d2a7c8e-3b1f-4e6a-9c0d-1a2b3c4d5e6f', 1, 1, '2024-05-20 10:15:00', NULL, NULL);
INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipDate, BillDate)
    VALUES ('8f1e2d3c-4b5a-4968-8776-a5b4c3d2e1f0', 2, 2, '2024-05-21 14:30:00', NULL, NULL);
-- Shipped, not billed
INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipDate, BillDate)
    VALUES ('10433b39-0fd1-4de8-85bb-23676268d26b', 3, 1, '2024-05-10 09:00:00', '2024-05-12 16:00:00', NULL);
-- Shipped and billed
INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipDate, BillDate)
    VALUES ('c7b6a594-8372-4615-a0f9-e8d7c6b5a493', 1, 2, '2024-05-01 11:45:00', '2024-05-02 15:00:00', '2024-05-03 10:00:00');

INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('5d2a7c8e-3b1f-4e6a-9c0d-1a2b3c4d5e6f', 1, 24, 120.50);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('5d2a7c8e-3b1f-4e6a-9c0d-1a2b3c4d5e6f', 3, 10, 98);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('8f1e2d3c-4b5a-4968-8776-a5b4c3d2e1f0', 4, 5, 380.75);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('10433b39-0fd1-4de8-85bb-23676268d26b', 2, 12, 250);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('10433b39-0fd1-4de8-85bb-23676268d26b', 5, 3, 420);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('c7b6a594-8372-4615-a0f9-e8d7c6b5a493', 1, 48, 120.50);
INSERT INTO [Order Details] (OrderID, ProductID, Quantity, Price) VALUES ('c7b6a594-8372-4615-a0f9-e8d7c6b5a493', 2, 6, 250);
