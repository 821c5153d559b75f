-- Almox: the databases, tables and columns the program reads and writes, in their plainest form.
-- Loaded by .ci/run and by the README's start command. Seeds only what a start needs.
CREATE DATABASE IF NOT EXISTS selteza CHARACTER SET utf8;
CREATE DATABASE IF NOT EXISTS almox_matriz CHARACTER SET utf8;
