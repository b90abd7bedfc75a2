-- Banco, usuário e tabela das sessões gravadas por configuracao.CadastraSessaoChat.
-- Rodar como administrador do MariaDB: mysql < src/sessao.sql
CREATE DATABASE IF NOT EXISTS solitaire;
CREATE USER IF NOT EXISTS 'solitaire'@'localhost' IDENTIFIED BY 'solitaire';
GRANT SELECT, INSERT ON solitaire.* TO 'solitaire'@'localhost';

CREATE TABLE IF NOT EXISTS solitaire.sessao (
    id INT AUTO_INCREMENT PRIMARY KEY,
    origem VARCHAR(50) NOT NULL,
    nome VARCHAR(100) NOT NULL,
    data_inicio DATE NOT NULL,
    ativo VARCHAR(10) NOT NULL,
    empresa VARCHAR(100) NOT NULL,
    jogo VARCHAR(100) NOT NULL,
    id_registro VARCHAR(10) NOT NULL,
    codigo VARCHAR(10) NOT NULL
);
