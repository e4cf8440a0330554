-- Tabela Clientes do banco Cadastro, como frmAppBD a usa
CREATE TABLE Clientes (
    Codigo INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nome VARCHAR(100) NOT NULL,
    Endereco VARCHAR(100) NOT NULL,
    Cidade VARCHAR(60) NOT NULL,
    Estado CHAR(2) NOT NULL,
    Nascimento DATETIME NULL,
    Email VARCHAR(100) NOT NULL,
    Comentarios VARCHAR(1000) NOT NULL
)
