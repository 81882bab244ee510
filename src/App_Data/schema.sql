CREATE TABLE ScriptCommands (
    ScriptCommandID INTEGER PRIMARY KEY,
    Command TEXT,
    WaitForOutput TEXT,
    Comment TEXT
);
