' Defines, for each kind of record that can be searched, three parallel column arrays, plus a set
' of Subs that open a frmPesquisaSimples window over one table. The p6 array pairs each visible
' column title with a one-letter code: D, E or C. The p7 array holds the SQL select expressions
' listed under those titles, in the same order. The p8 array holds the expressions handed over as
' filter columns; these are mostly the same columns without display formatting or AS aliases. Each
' Pesquisa Sub creates a new form, passes in the caller's form, a method-name string and an
' optional criterion, chooses the table, ordering and one trio, and shows the window owned by the
' caller. The Subs return as soon as the window is shown and produce no value of their own.
Imports Modulos

Module modPesquisa
#Region "Variáveis"

    ''' <summary>
    ''' Campos da pesquisa: Requisição Interna de Combustível
    ''' </summary>
    Public p6OrdemRequisicaoComb As String(,) = {
        {"Código", "D"},
        {"Data", "E"},
        {"Indicativo", "E"},
        {"Placa", "E"},
        {"Veículo", "E"},
        {"Requisitante", "E"},
        {"Motorista", "E"}
    }

    ''' <summary>
    ''' Select expressions for the fuel-requisition search, one per title in p6OrdemRequisicaoComb
    ''' and in the same position. All seven are plain column names, so PesquisaRequisicaoComb lists
    ''' them from the requisicao table exactly as stored. That includes data, which is not run
    ''' through DATE_FORMAT the way most other date columns in this module are.
    ''' </summary>
    Public p7OrdemRequisicaoComb As String() = {
        "id",
        "data",
        "indicativo",
        "placa",
        "descricao_veiculo",
        "descricao_requisitante",
        "descricao_motorista"
    }

    ''' <summary>
    ''' Identical to the list array, entry for entry, because no column here is reformatted or
    ''' aliased; the filter side therefore works on the same values the user sees.
    ''' </summary>
    Public p8OrdemRequisicaoComb As String() = {
        "id",
        "data",
        "indicativo",
        "placa",
        "descricao_veiculo",
        "descricao_requisitante",
        "descricao_motorista"
    }

    ''' <summary>
    ''' Campos da pesquisa: Lançamento de Outros Custos
    ''' </summary>
    Public p6CustosOutros As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Tipo de Custo", "E"},
        {"Veículo", "E"},
        {"Valor", "D"}
    }

    ''' <summary>
    ''' Read by PesquisarCusto from custo_outros in the configured vehicles database. valor is
    ''' listed as MySQL returns it, without the FORMAT and REPLACE conversion that p7MatTrans
    ''' applies to money, so it keeps a dot as the decimal mark.
    ''' </summary>
    Public p7CustosOutros As String() = {
        "id",
        "data",
        "descricao_tipo_custo",
        "descricao_veiculo",
        "valor"
    }

    Public p8CustosOutros As String() = {
        "id",
        "data",
        "descricao_tipo_custo",
        "descricao_veiculo",
        "valor"
    }


    ''' <summary>
    ''' Campos da pesquisa: Almoxarifado
    ''' </summary>
    Public p6Almox As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' The simplest shape of trio, also used by Bairro, Localizacao, Cidade, Marca, Setor and
    ''' several others: the key id under Código and descricao under Descrição. The list and filter
    ''' arrays are equal.
    ''' </summary>
    Public p7Almox As String() = {
        "id",
        "descricao"
    }

    Public p8Almox As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Bairro
    ''' </summary>
    Public p6Bairro As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Bairro As String() = {
        "id",
        "descricao"
    }

    Public p8Bairro As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Localizacao
    ''' </summary>
    Public p6Localizacao As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Localizacao As String() = {
        "id",
        "descricao"
    }

    Public p8Localizacao As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Centro de Custo
    ''' </summary>
    Public p6CentroCusto As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Setor", "E"}
    }

    ''' <summary>
    ''' The Código column lists id_string rather than a numeric id. The third column shows the raw
    ''' id_setor value under the title Setor; no lookup of a description is made here.
    ''' </summary>
    Public p7CentroCusto As String() = {
        "id_string",
        "descricao",
        "id_setor"
    }

    Public p8CentroCusto As String() = {
        "id_string",
        "descricao",
        "id_setor"
    }

    ''' <summary>
    ''' Campos da pesquisa: Centro de Custo - Financeiro
    ''' </summary>
    Public p6CentroCusto_fin As String(,) = {
        {"Código", "E"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Lists the same id_string as p7CentroCusto, but its Código title carries code E where
    ''' p6CentroCusto uses D, and there is no sector column.
    ''' </summary>
    Public p7CentroCusto_fin As String() = {
        "id_string",
        "descricao"
    }

    Public p8CentroCusto_fin As String() = {
        "id_string",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Plano de Contas - CTB
    ''' </summary>
    Public p6PlanoContasCTB As String(,) = {
        {"Conta", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Keyed by conta instead of id, so the first column of this account-plan search is the account
    ''' number itself.
    ''' </summary>
    Public p7PlanoContasCTB As String() = {
        "conta",
        "descricao"
    }

    Public p8PlanoContasCTB As String() = {
        "conta",
        "descricao"
    }



    ''' <summary>
    ''' Campos da pesquisa: Cidade
    ''' </summary>
    Public p6Cidade As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Cidade As String() = {
        "id",
        "descricao"
    }

    Public p8Cidade As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Colaborador
    ''' </summary>
    Public p6Colaborador As String(,) = {
        {"Código", "D"},
        {"Nome", "E"},
        {"CPF", "E"},
        {"RG", "E"},
        {"Setor", "E"},
        {"Profissão", "E"}
    }

    ''' <summary>
    ''' Used by PesquisaColaborador against the colaborador table of whichever database the caller
    ''' names. descricao_setor is read as a column of that table, so the sector text needs no join
    ''' in the select list.
    ''' </summary>
    Public p7Colaborador As String() = {
        "id",
        "nome",
        "cpf",
        "rg",
        "descricao_setor",
        "profissao"
    }

    Public p8Colaborador As String() = {
        "id",
        "nome",
        "cpf",
        "rg",
        "descricao_setor",
        "profissao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Contato
    ''' </summary>
    Public p6Contato As String(,) = {
        {"Código", "D"},
        {"Nome", "E"},
        {"Endereço", "E"},
        {"Cidade", "E"},
        {"UF", "E"},
        {"Email", "E"},
        {"Telefone", "E"},
        {"Celular", "E"}
    }

    ''' <summary>
    ''' Eight expressions paired by position with the eight titles of p6Contato, from Código through
    ''' Celular; inserting a column means inserting it at the same index in all three arrays.
    ''' </summary>
    Public p7Contato As String() = {
        "id",
        "nome",
        "endereco",
        "cidade",
        "uf",
        "email",
        "telefone",
        "celular"
    }

    Public p8Contato As String() = {
        "id",
        "nome",
        "endereco",
        "cidade",
        "uf",
        "email",
        "telefone",
        "celular"
    }

    ''' <summary>
    ''' Campos da pesquisa: Custo
    ''' </summary>
    Public p6Custo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Custo As String() = {
        "id",
        "descricao"
    }

    Public p8Custo As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Custo Ordem
    ''' </summary>
    Public p6CustoODC As String(,) = {
        {"Código", "D"},
        {"Data", "E"},
        {"Ordem", "E"},
        {"SubOrdem", "E"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' DATE_FORMAT turns the stored date into day/month/four-digit-year text, so day 5 of month 3
    ''' reads 05/03 followed by the year. CONVERT ... USING utf8 gives that text a utf8 character
    ''' set. The alias AS data keeps the result column named like the stored field.
    ''' </summary>
    Public p7CustoODC As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "ordem",
        "subordem",
        "descr_ordem"
    }

    ''' <summary>
    ''' The filter side names the stored data column instead of the formatted text, because an AS
    ''' alias belongs only in a select list. Whatever the form builds from this entry therefore
    ''' works on the date value, not on the dd/mm/yyyy text shown.
    ''' </summary>
    Public p8CustoODC As String() = {
        "id",
        "data",
        "ordem",
        "subordem",
        "descr_ordem"
    }

    ''' <summary>
    ''' Campos da pesquisa: Entrada
    ''' </summary>
    Public p6Entrada As String(,) = {
        {"Código", "D"},
        {"Data DRM", "C"},
        {"Data Entrada", "C"},
        {"Almox", "C"},
        {"Ordem", "E"},
        {"SubOrdem", "E"},
        {"Natureza", "E"},
        {"Fornecedor", "E"},
        {"N.º Nota Fiscal", "E"},
        {"Data NF", "C"},
        {"Regional", "D"}
    }

    ''' <summary>
    ''' Three of the eleven columns, data_drm, data_entrada and data_nf, go through the same
    ''' DATE_FORMAT and CONVERT step. Each is aliased back to its own name, so the result set keeps
    ''' the field names listed in p8Entrada.
    ''' </summary>
    Public p7Entrada As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data_drm,'%d/%m/%Y') USING utf8) as data_drm",
        "CONVERT(DATE_FORMAT(data_entrada,'%d/%m/%Y') USING utf8) as data_entrada",
        "almox",
        "ordem",
        "subordem",
        "natureza",
        "nome_fornecedor",
        "numero_nf",
        "CONVERT(DATE_FORMAT(data_nf,'%d/%m/%Y') USING utf8) as data_nf",
        "regional"
    }

    ''' <summary>
    ''' Matches p7Entrada position for position, with the three dates left as raw columns for the
    ''' filter side.
    ''' </summary>
    Public p8Entrada As String() = {
        "id",
        "data_drm",
        "data_entrada",
        "almox",
        "ordem",
        "subordem",
        "natureza",
        "nome_fornecedor",
        "numero_nf",
        "data_nf",
        "regional"
    }

    ''' <summary>
    ''' Campos da pesquisa: Estrutura de Material
    ''' </summary>
    Public p6Estrutura As String(,) = {
        {"Código", "D"},
        {"Código", "E"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Two columns share the title Código: id with code D and id_descricao with code E. Their order
    ''' here decides which one appears first in the list.
    ''' </summary>
    Public p7Estrutura As String() = {
        "id",
        "id_descricao",
        "descricao"
    }

    Public p8Estrutura As String() = {
        "id",
        "id_descricao",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Fabricação
    ''' </summary>
    Public p6Fabricacao As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Data do Documento", "C"},
        {"Código da Saída", "D"},
        {"Código da Entrada", "D"}
    }

    ''' <summary>
    ''' LPAD pads the linked exit and entry codes to five characters with leading zeros, so id_saida
    ''' 42 lists as 00042. MySQL's LPAD also cuts a longer value down to its first five characters,
    ''' so 123456 would show as 12345. data_documento gets the usual dd/mm/yyyy formatting.
    ''' </summary>
    Public p7Fabricacao As String() = {
        "id",
        "descricao",
        "CONVERT(DATE_FORMAT(data_documento,'%d/%m/%Y') USING utf8) AS data_documento",
        "CONVERT(LPAD(id_saida, 5, '0') USING utf8) AS id_saida",
        "CONVERT(LPAD(id_entrada, 5, '0') USING utf8) AS id_entrada"
    }

    ''' <summary>
    ''' Unlike most filter arrays, this one keeps the full formatted expressions and drops only the
    ''' AS aliases. A filter on these columns therefore compares against padded text such as 00042
    ''' and against the dd/mm/yyyy string, matching what the list shows.
    ''' </summary>
    Public p8Fabricacao As String() = {
        "id",
        "descricao",
        "CONVERT(DATE_FORMAT(data_documento,'%d/%m/%Y') USING utf8)",
        "CONVERT(LPAD(id_saida, 5, '0') USING utf8)",
        "CONVERT(LPAD(id_entrada, 5, '0') USING utf8)"
    }

    ''' <summary>
    ''' Campo da pesquisa: Família de Materiais
    ''' </summary>
    Public p6Familia As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Controle de Saldo Físico", "C"}
    }

    ''' <summary>
    ''' IF(saldo_fisico, 'Sim', 'Não') shows Sim for any non-zero value and Não for zero. NULL also
    ''' gives Não, because MySQL's IF treats NULL as false. The alias ctrl_saldo_fisico differs from
    ''' the source column's name.
    ''' </summary>
    Public p7Familia As String() = {
        "id",
        "descricao",
        "CONVERT(IF(`saldo_fisico`, 'Sim', 'Não') USING utf8) AS `ctrl_saldo_fisico`"
    }

    ''' <summary>
    ''' Same IF expression without the alias, so the filter works on the words Sim and Não rather
    ''' than on the stored flag.
    ''' </summary>
    Public p8Familia As String() = {
        "id",
        "descricao",
        "CONVERT(IF(`saldo_fisico`, 'Sim', 'Não') USING utf8)"
    }

    ''' <summary>
    ''' Campos da pesquisa: Fornecedor
    ''' </summary>
    Public p6Fornec As String(,) = {
        {"Código", "D"},
        {"Nome/Razão Social", "E"},
        {"CNPJ", "E"},
        {"Endereço", "E"},
        {"Cidade", "E"},
        {"UF", "E"},
        {"Telefone", "E"},
        {"Conta Contábil", "E"}
    }

    ''' <summary>
    ''' Shared by PesquisaFornecedor and PesquisarFornecedor. The title Cidade is filled from the
    ''' municipio column, and Conta Contábil from conta_ctb.
    ''' </summary>
    Public p7Fornec As String() = {
        "id",
        "nome",
        "cnpj",
        "endereco",
        "municipio",
        "uf",
        "telefone",
        "conta_ctb"
    }

    Public p8Fornec As String() = {
        "id",
        "nome",
        "cnpj",
        "endereco",
        "municipio",
        "uf",
        "telefone",
        "conta_ctb"
    }

    ''' <summary>
    ''' Campos da pesquisa: Imobilizado
    ''' </summary>
    Public p6Imob As String(,) = {
        {"Registro", "D"},
        {"Código", "D"},
        {"Seq", "D"},
        {"Descrição", "E"},
        {"Unidade", "E"},
        {"I/M", "C"},
        {"Num. Patrimonial", "E"},
        {"Data Imob", "C"}
    }

    ''' <summary>
    ''' The date is rebuilt from separate day, month and year columns with CONCAT and no zero
    ''' padding, so day 5 of month 3 shows as 5/3/ followed by the year. This text would not sort by
    ''' date, which is why PesquisaImob orders on ano_imob, mes_imob and dia_imob.
    ''' </summary>
    Public p7Imob As String() = {
        "registro",
        "id",
        "sequencia",
        "descricao_uar",
        "unidade",
        "forma_imobil",
        "num_patrimonial",
        "CONVERT(CONCAT(dia_imob,'/',mes_imob,'/',ano_imob) USING utf8) AS data_imob"
    }

    Public p8Imob As String() = {
        "registro",
        "id",
        "sequencia",
        "descricao_uar",
        "unidade",
        "forma_imobil",
        "num_patrimonial"
    }

    ''' <summary>
    ''' Campo da pesquisa: Inventario
    ''' </summary>
    Public p6Inventario As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Contagem Final", "D"},
        {"Almox", "C"},
        {"Data", "C"},
        {"Regional", "C"}
    }

    ''' <summary>
    ''' Keyed by id_material rather than id. The counting date is formatted for display as in
    ''' p7CustoODC, while f_contagem, almox and regional are listed raw.
    ''' </summary>
    Public p7Inventario As String() = {
        "id_material",
        "descricao",
        "f_contagem",
        "almox",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "regional"
    }

    Public p8Inventario As String() = {
        "id_material",
        "descricao",
        "f_contagem",
        "almox",
        "data",
        "regional"
    }

    ''' <summary>
    ''' Campo da pesquisa: Laudo
    ''' </summary>
    Public p6Laudo As String(,) = {
        {"Código", "D"},
        {"Data", "E"},
        {"Ordem", "E"},
        {"SubOrdem", "E"},
        {"Responsável", "E"},
        {"Descrição", "E"},
        {"Tipo", "E"},
        {"Setor", "E"}
    }

    ''' <summary>
    ''' Eight entries for the eight titles of p6Laudo. Only data is formatted; descricao_setor is
    ''' read directly as a column of the laudo table.
    ''' </summary>
    Public p7Laudo As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "ordem",
        "subordem",
        "responsavel",
        "descricao",
        "tipo",
        "descricao_setor"
    }

    Public p8Laudo As String() = {
        "id",
        "data",
        "ordem",
        "subordem",
        "responsavel",
        "descricao",
        "tipo",
        "descricao_setor"
    }


    ''' <summary>
    ''' Campo da pesquisa: Marca
    ''' </summary>
    Public p6Marca As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Marca As String() = {
        "id",
        "descricao"
    }

    Public p8Marca As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campo da pesquisa: Imposto
    ''' </summary>
    Public p6Imposto As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Conta", "E"},
        {"Tipo", "E"}
    }

    ''' <summary>
    ''' Conta and Tipo are written capitalised. MySQL column names are not case-sensitive, so they
    ''' match the table's columns whatever case those were created with.
    ''' </summary>
    Public p7Imposto As String() = {
        "id",
        "descricao",
        "Conta",
        "Tipo"
    }

    Public p8Imposto As String() = {
        "id",
        "descricao",
        "Conta",
        "Tipo"
    }

    ''' <summary>
    ''' Campos da pesquisa: Materiais - com ID do Detalhe
    ''' </summary>
    Public p3MatTrans As String = "`material` AS `m`, `material_detalhe` AS `d`"

    ''' <summary>
    ''' Adds a first column, Registro, filled from d.id_trans of the detail table, ahead of the
    ''' material code m.id. The remaining titles match p6MatCompleta.
    ''' </summary>
    Public p6MatTrans As String(,) = {
        {"Registro", "D"},
        {"Código", "D"},
        {"Descrição", "E"},
        {"Unidade", "E"},
        {"Almox", "C"},
        {"Preço Médio (R$)", "D"},
        {"Saldo Físico", "D"},
        {"Saldo Financeiro (R$)", "D"}
    }

    ''' <summary>
    ''' FORMAT(preco_medio, 5) yields text with comma thousands separators and a dot decimal point.
    ''' The three REPLACE calls swap those marks through a temporary '|' so neither is lost: 1234.5
    ''' becomes 1,234.50000, then 1,234|50000, then 1.234|50000, then 1.234,50000. saldo_financeiro
    ''' goes the same way with two decimals. The m. and d. prefixes are needed because p3MatTrans
    ''' lists both tables; unqualified names such as descricao resolve only if just one of the two
    ''' tables has that column.
    ''' </summary>
    Public p7MatTrans As String() = {
        "d.id_trans",
        "m.id",
        "descricao",
        "unidade",
        "almox",
        "REPLACE(REPLACE(REPLACE(FORMAT(preco_medio, 5), '.', '|'), ',', '.'), '|', ',') AS preco_medio",
        "saldo_fisico",
        "REPLACE(REPLACE(REPLACE(FORMAT(saldo_financeiro, 2), '.', '|'), ',', '.'), '|', ',') AS saldo_financeiro"
    }

    ''' <summary>
    ''' The filter side only swaps the dot of the raw value for a comma, so 1234.5 gives text like
    ''' 1234,5 with no thousands mark and the stored number of decimals. This does not match the
    ''' listed text character for character.
    ''' </summary>
    Public p8MatTrans As String() = {
        "d.id_trans",
        "m.id",
        "descricao",
        "unidade",
        "almox",
        "REPLACE(preco_medio, '.', ',')",
        "saldo_fisico",
        "REPLACE(saldo_financeiro, '.', ',')"
    }

    ''' <summary>
    ''' Campos da pesquisa: Materiais - com detalhes
    ''' </summary>
    Public p3MatCompleta As String = "`material` AS `m`, `material_detalhe` AS `d`"

    ''' <summary>
    ''' The same columns as the MatTrans trio without Registro. The p3MatCompleta table string
    ''' likewise lists material as m and material_detalhe as d with no join condition, so any
    ''' condition linking them has to come through the criterion passed with it.
    ''' </summary>
    Public p6MatCompleta As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Unidade", "E"},
        {"Almox", "C"},
        {"Preço Médio (R$)", "D"},
        {"Saldo Físico", "D"},
        {"Saldo Financeiro (R$)", "D"}
    }

    ''' <summary>
    ''' Same FORMAT and REPLACE conversion as p7MatTrans: five decimals for the average price and
    ''' two for the financial balance, both with a dot for thousands and a comma for decimals.
    ''' </summary>
    Public p7MatCompleta As String() = {
        "m.id",
        "descricao",
        "unidade",
        "almox",
        "REPLACE(REPLACE(REPLACE(FORMAT(preco_medio, 5), '.', '|'), ',', '.'), '|', ',') AS preco_medio",
        "saldo_fisico",
        "REPLACE(REPLACE(REPLACE(FORMAT(saldo_financeiro, 2), '.', '|'), ',', '.'), '|', ',') AS saldo_financeiro"
    }

    Public p8MatCompleta As String() = {
        "m.id",
        "descricao",
        "unidade",
        "almox",
        "REPLACE(preco_medio, '.', ',')",
        "saldo_fisico",
        "REPLACE(saldo_financeiro, '.', ',')"
    }

    ''' <summary>
    ''' Campos da pesquisa: Materiais - somente tabela: material
    ''' </summary>
    Public p6MatSimples As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Unidade", "E"},
        {"Localização", "E"}
    }

    ''' <summary>
    ''' Every name is qualified with `material`. Whatever table expression PesquisaMaterial receives
    ''' must therefore expose a table or alias called material, even when a caller replaces the
    ''' default.
    ''' </summary>
    Public p7MatSimples As String() = {
        "`material`.`id`",
        "`material`.`descricao`",
        "`material`.`unidade`",
        "`material`.`descricao_localizacao`"
    }

    Public p8MatSimples As String() = {
        "`material`.`id`",
        "`material`.`descricao`",
        "`material`.`unidade`",
        "`material`.`descricao_localizacao`"
    }

    ''' <summary>
    ''' Campo da pesquisa: Natureza
    ''' </summary>
    Public p6Natureza As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Tipo", "E"},
        {"Almox", "E"},
        {"Débito", "E"},
        {"Crédito", "E"}
    }

    ''' <summary>
    ''' Débito and Crédito are filled from conta_deb and conta_cred. Six plain columns, identical in
    ''' the list and filter arrays.
    ''' </summary>
    Public p7Natureza As String() = {
        "id",
        "descricao",
        "tipo",
        "almox",
        "conta_deb",
        "conta_cred"
    }

    Public p8Natureza As String() = {
        "id",
        "descricao",
        "tipo",
        "almox",
        "conta_deb",
        "conta_cred"
    }
    ''' <summary>
    ''' Campo da pesquisa: Motivo
    ''' </summary>
    Public p6OrcMotivo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7OrcMotivo As String() = {
         "id",
         "descricao"
    }

    Public p8OrcMotivo As String() = {
         "id",
         "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: PCM - Plano de Contas Mensais
    ''' </summary>
    Public p6PCM As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Ordem", "E"},
        {"SubOrdem", "E"},
        {"Data", "C"}
    }

    ''' <summary>
    ''' Five entries; only data is formatted as dd/mm/yyyy, and the filter array keeps the raw date.
    ''' </summary>
    Public p7PCM As String() = {
        "id",
        "descricao",
        "ordem",
        "subordem",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data"
    }

    Public p8PCM As String() = {
        "id",
        "descricao",
        "ordem",
        "subordem",
        "data"
    }

    ''' <summary>
    ''' Campo da pesquisa: Projeto
    ''' </summary>
    Public p6Projeto As String(,) = {
        {"Projeto", "D"},
        {"Orçamento", "E"},
        {"Beneficiado", "E"},
        {"Descrição", "E"},
        {"Status", "E"}
    }

    ''' <summary>
    ''' The Orçamento column is a correlated subquery that fetches id_string from orcamento for the
    ''' row's id_orcamento; when no budget row matches, the column is NULL. Because the subquery
    ''' aliases the inner table as o, the inner `id_orcamento` resolves to the outer project row.
    ''' </summary>
    Public p7Projeto As String() = {
        "id",
        "(SELECT `id_string` FROM `orcamento` `o` WHERE `o`.`id` = `id_orcamento`) AS `id_orcamento`",
        "`beneficiado`",
        "`descricao`",
        "`status`"
    }

    ''' <summary>
    ''' Repeats the subquery without its alias, so a filter on Orçamento compares against the
    ''' looked-up id_string text, not against the numeric id_orcamento.
    ''' </summary>
    Public p8Projeto As String() = {
        "id",
        "(SELECT `id_string` FROM `orcamento` `o` WHERE `o`.`id` = `id_orcamento`)",
        "`beneficiado`",
        "`descricao`",
        "`status`"
    }


    ''' <summary>
    ''' Campos da pesquisa: Rua
    ''' </summary>
    Public p6Rua As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"CEP", "E"},
        {"Bairro", "E"},
        {"Cidade", "E"}
    }

    ''' <summary>
    ''' The street search for the current database: bairro and cidade descriptions are read as
    ''' columns of the street table.
    ''' </summary>
    Public p7Rua As String() = {
        "id",
        "descricao",
        "cep",
        "descricao_bairro",
        "descricao_cidade"
    }

    Public p8Rua As String() = {
        "id",
        "descricao",
        "cep",
        "descricao_bairro",
        "descricao_cidade"
    }

    ''' <summary>
    ''' Campos da pesquisa: Rua (Link Center)
    ''' </summary>
    Public p6RuaLC As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"CEP", "E"},
        {"Bairro", "E"},
        {"Cidade", "E"}
    }

    ''' <summary>
    ''' Differs from p7Rua only in taking the city from descricao_municipio instead of
    ''' descricao_cidade. PesquisaRuaLC reads it from logra_rua in the database whose name the
    ''' caller supplies.
    ''' </summary>
    Public p7RuaLC As String() = {
        "id",
        "descricao",
        "cep",
        "descricao_bairro",
        "descricao_municipio"
    }

    Public p8RuaLC As String() = {
        "id",
        "descricao",
        "cep",
        "descricao_bairro",
        "descricao_municipio"
    }

    ''' <summary>
    ''' Campo da pesquisa: Saída
    ''' </summary>
    Public p6Saida As String(,) = {
        {"Código", "D"},
        {"Data RM", "C"},
        {"Data Saída", "C"},
        {"Almox", "C"},
        {"Ordem", "E"},
        {"SubOrdem", "E"},
        {"Natureza", "E"},
        {"Beneficiado", "E"},
        {"Descrição", "E"},
        {"Endereço", "E"},
        {"Requisitante", "E"},
        {"Recebedor", "E"}
    }

    ''' <summary>
    ''' Twelve entries for the twelve titles. The requisition and exit dates get the same
    ''' DATE_FORMAT and CONVERT formatting as elsewhere, each aliased back to its own column name.
    ''' </summary>
    Public p7Saida As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data_requisicao,'%d/%m/%Y') USING utf8) as data_requisicao",
        "CONVERT(DATE_FORMAT(data_saida,'%d/%m/%Y') USING utf8) as data_saida",
        "almox",
        "ordem",
        "subordem",
        "natureza",
        "beneficiado",
        "descricao",
        "endereco",
        "requisitante",
        "recebedor"
    }

    Public p8Saida As String() = {
        "id",
        "data_requisicao",
        "data_saida",
        "almox",
        "ordem",
        "subordem",
        "natureza",
        "beneficiado",
        "descricao",
        "endereco",
        "requisitante",
        "recebedor"
    }

    ''' <summary>
    ''' Campos da pesquisa: Setor
    ''' </summary>
    Public p6Setor As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Setor As String() = {
        "id",
        "descricao"
    }

    Public p8Setor As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Solicitação
    ''' </summary>
    Public p6Solicitacao As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Descrição", "E"},
        {"Solicitante", "E"},
        {"Recebedor", "E"}
    }

    ''' <summary>
    ''' Only data_solicitacao is formatted; descricao, solicitante and recebedor are listed as
    ''' stored.
    ''' </summary>
    Public p7Solicitacao As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data_solicitacao,'%d/%m/%Y') USING utf8) as data_solicitacao",
        "descricao",
        "solicitante",
        "recebedor"
    }

    Public p8Solicitacao As String() = {
        "id",
        "data_solicitacao",
        "descricao",
        "solicitante",
        "recebedor"
    }

    ''' <summary>
    ''' Campo da pesquisa: Sub-Ordem
    ''' </summary>
    Public p6SubOrdem As String(,) = {
        {"Código da Ordem", "D"},
        {"Sub-Ordem", "E"}
    }

    ''' <summary>
    ''' Pads the order code to five digits, so id 7 lists as 00007, while p8SubOrdem keeps the plain
    ''' `id`. Both arrays are used together with the `subordem` grouping that PesquisaSubOrdem sets.
    ''' </summary>
    Public p7SubOrdem As String() = {
        "LPAD(`id`, 5, '0')",
        "`subordem`"
    }

    Public p8SubOrdem As String() = {
        "`id`",
        "`subordem`"
    }

    ''' <summary>
    ''' Campo da pesquisa: Unidade
    ''' </summary>
    Public p6Unidade As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Unidade As String() = {
        "id",
        "descricao"
    }

    Public p8Unidade As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campo da pesquisa: Usuário
    ''' </summary>
    Public p6Usuario As String(,) = {
        {"Código", "D"},
        {"Nome", "E"}
    }

    Public p7Usuario As String() = {
        "id",
        "nome"
    }

    Public p8Usuario As String() = {
        "id",
        "nome"
    }

    ''' <summary>
    ''' Origem do código e descrição da tabela de UC do banco de dados do Vida.
    ''' </summary>
    Public p6TipoUC As String(,) = {
        {"Código UC", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Keyed by cod_tipo_uc instead of id, with both columns taken straight from the table.
    ''' </summary>
    Public p7TipoUC As String() = {
        "cod_tipo_uc",
        "descricao"
    }

    Public p8TipoUC As String() = {
        "cod_tipo_uc",
        "descricao"
    }

    ''' <summary>
    ''' Origem do código e descrição da tabela de Tipo de Bem do banco de dados do Vida.
    ''' </summary>
    Public p6TipoBem As String(,) = {
        {"Código Tipo Bem", "D"},
        {"Código UC", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Lists the type's own code cod_tipo_bem and then cod_tipo_uc, both with code D, ahead of the
    ''' description.
    ''' </summary>
    Public p7TipoBem As String() = {
        "cod_tipo_bem",
        "cod_tipo_uc",
        "descricao"
    }

    Public p8TipoBem As String() = {
        "cod_tipo_bem",
        "cod_tipo_uc",
        "descricao"
    }

    ''' <summary>
    ''' Origem do código e descrição da tabela de Grupo de Bem (UAR) do banco de dados do Vida.
    ''' </summary>
    Public p6UAR As String(,) = {
        {"Código UAR", "D"},
        {"Código UC", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Uses id_uar and id_tipo_uc as the two code columns, in that order.
    ''' </summary>
    Public p7UAR As String() = {
        "id_uar",
        "id_tipo_uc",
        "descricao"
    }

    Public p8UAR As String() = {
        "id_uar",
        "id_tipo_uc",
        "descricao"
    }

    ''' <summary>
    ''' Origem: código e descrição da tabela de Atributo do banco de dados do Vida.
    ''' </summary>
    Public p6Atributo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Keyed by codigo rather than id; list and filter arrays are the same.
    ''' </summary>
    Public p7Atributo As String() = {
        "codigo",
        "descricao"
    }

    Public p8Atributo As String() = {
        "codigo",
        "descricao"
    }

    ''' <summary>
    ''' Titles Código and Descrição, shown over id_permissao and descricao in p7PerfilU.
    ''' </summary>
    Public p6PerfilU As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7PerfilU As String() = {
        "id_permissao",
        "descricao"
    }

    Public p8PerfilU As String() = {
        "id_permissao",
        "descricao"
    }

    ''' <summary>
    ''' Campo da pesquisa: Plano de Contas
    ''' </summary>
    Public p6PlanoContas As String(,) = {
        {"Código", "E"},
        {"Conta", "D"},
        {"Descrição", "E"},
        {"Almox", "E"},
        {"Conta Reduzida", "E"}
    }

    ''' <summary>
    ''' Here Código carries code E and Conta code D, the reverse of most trios. Five plain columns,
    ''' listed and filtered alike.
    ''' </summary>
    Public p7PlanoContas As String() = {
        "id",
        "conta",
        "descricao",
        "almox",
        "reduzida"
    }

    Public p8PlanoContas As String() = {
        "id",
        "conta",
        "descricao",
        "almox",
        "reduzida"
    }

    ''' <summary>
    ''' Campo da pesquisa: Prestador de Serviço
    ''' </summary>
    Public p6Prestador As String(,) = {
        {"Código", "D"},
        {"Nome", "E"},
        {"Hh (R$)", "D"},
        {"Hh Linha Viva (R$)", "D"}
    }

    ''' <summary>
    ''' Same comma-for-dot swap as p7MatTrans with two decimals, so a man-hour value of 85.5 lists
    ''' as 85,50 and 1500 as 1.500,00.
    ''' </summary>
    Public p7Prestador As String() = {
        "id",
        "`nome`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`valor_homem_hora`, 2), '.', '|'), ',', '.'), '|', ',') AS `valor_homem_hora`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`valor_homem_hora_linha_viva`, 2), '.', '|'), ',', '.'), '|', ',') AS `valor_homem_hora_linha_viva`"
    }

    ''' <summary>
    ''' Keeps the full formatting without aliases, so unlike p8MatTrans these filter entries match
    ''' the listed text exactly, for example 1.500,00.
    ''' </summary>
    Public p8Prestador As String() = {
        "id",
        "`nome`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`valor_homem_hora`, 2), '.', '|'), ',', '.'), '|', ',')",
        "REPLACE(REPLACE(REPLACE(FORMAT(`valor_homem_hora_linha_viva`, 2), '.', '|'), ',', '.'), '|', ',')"
    }

    ''' <summary>
    ''' Campo da pesquisa: Regional
    ''' </summary>
    Public p6Regional As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Regional As String() = {
        "id",
        "descricao"
    }

    Public p8Regional As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campo da pesquisa: Serviço
    ''' </summary>
    Public p6Servico As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Hh Aplicação", "D"},
        {"Hh Retirada", "D"},
        {"Tipo", "E"}
    }

    ''' <summary>
    ''' The swap runs in the opposite order to p7MatTrans: commas become '|', then dots become
    ''' commas, then '|' becomes a dot. The result is the same: 1,234.50 goes to 1|234.50, 1|234,50
    ''' and finally 1.234,50. tipo_linha 'M' and 'V' are spelled out as Linha Morta and Linha Viva;
    ''' any other value, NULL included, gives an empty string.
    ''' </summary>
    Public p7Servico As String() = {
        "id",
        "`descricao`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`homem_hora_aplicacao`, 2), ',', '|'), '.', ','), '|', '.') AS `homem_hora_aplicacao`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`homem_hora_retirada`, 2), ',', '|'), '.', ','), '|', '.') AS `homem_hora_retirada`",
        "CONVERT(IF(`tipo_linha` = 'M', 'Linha Morta', IF(`tipo_linha` = 'V', 'Linha Viva', '')) USING utf8) AS `tipo_linha`"
    }

    ''' <summary>
    ''' Same expressions as p7Servico without aliases, so the filter sees the formatted numbers and
    ''' the spelled-out line types.
    ''' </summary>
    Public p8Servico As String() = {
        "id",
        "`descricao`",
        "REPLACE(REPLACE(REPLACE(FORMAT(`homem_hora_aplicacao`, 2), ',', '|'), '.', ','), '|', '.')",
        "REPLACE(REPLACE(REPLACE(FORMAT(`homem_hora_retirada`, 2), ',', '|'), '.', ','), '|', '.')",
        "CONVERT(IF(`tipo_linha` = 'M', 'Linha Morta', IF(`tipo_linha` = 'V', 'Linha Viva', '')) USING utf8)"
    }

    ''' <summary>
    ''' Campos da pesquisa: Reparo
    ''' </summary>
    Public p6Reparo As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Data de Envio", "C"},
        {"Cod Fornc", "E"},
        {"Fornecedor", "E"},
        {"Responsável", "E"},
        {"Observações", "E"}
    }

    ''' <summary>
    ''' The record date and the shipping date are both formatted. The Cod Fornc and Fornecedor
    ''' titles are filled from id_empresa and descricao_empresa.
    ''' </summary>
    Public p7Reparo As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "CONVERT(DATE_FORMAT(data_envio,'%d/%m/%Y') USING utf8) as data_envio",
        "id_empresa",
        "descricao_empresa",
        "responsavel",
        "observacao"
    }

    Public p8Reparo As String() = {
        "id",
        "data",
        "data_envio",
        "id_empresa",
        "descricao_empresa",
        "responsavel",
        "observacao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Orcamento
    ''' </summary>
    Public p6Orc As String(,) = {
        {"Código", "D"},
        {"Cód Orçamento", "E"},
        {"Tipo", "E"},
        {"Data", "C"},
        {"Data Processamento", "C"},
        {"Beneficiado", "E"},
        {"Descrição", "E"},
        {"Endereço", "E"},
        {"Circuito", "E"},
        {"Rede", "E"},
        {"Obra", "E"},
        {"Tipo da Instalação", "E"},
        {"Recursos", "E"}
    }

    ''' <summary>
    ''' Thirteen entries for thirteen titles. The last entry is a single string joined with &amp;
    ''' across four source lines. It maps recursos 1 to 4 to fixed labels, and any other value,
    ''' including 5 or NULL, falls through to Participação Financeira e Próprios. The two dates are
    ''' formatted as dd/mm/yyyy.
    ''' </summary>
    Public p7Orc As String() = {
        "id",
        "id_string",
        "tipo",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "CONVERT(DATE_FORMAT(data_processamento,'%d/%m/%Y') USING utf8) as data_processamento",
        "beneficiado",
        "descricao_obra",
        "descr_logradouro",
        "circuito_fase",
        "rede",
        "obra",
        "ti",
        "IF(`recursos` = 1, 'Próprios', " &
        "IF(`recursos` = 2, 'Terceiros', " &
        "IF(`recursos` = 3, 'Próprios e Terceiros', " &
            "IF(`recursos` = 4, 'Participação Financeira', 'Participação Financeira e Próprios'))))"
    }

    ''' <summary>
    ''' Mirror of p7Orc with raw dates. The recursos expression is repeated verbatim, so a change to
    ''' the mapping has to be made in both arrays to keep list and filter in step.
    ''' </summary>
    Public p8Orc As String() = {
        "id",
        "id_string",
        "tipo",
        "data",
        "data_processamento",
        "beneficiado",
        "descricao_obra",
        "descr_logradouro",
        "circuito_fase",
        "rede",
        "obra",
        "ti",
        "IF(`recursos` = 1, 'Próprios', " &
        "IF(`recursos` = 2, 'Terceiros', " &
        "IF(`recursos` = 3, 'Próprios e Terceiros', " &
            "IF(`recursos` = 4, 'Participação Financeira', 'Participação Financeira e Próprios'))))"
    }

    ''' <summary>
    ''' Campos da pesquisa: Transferência entre Almoxarifados
    ''' </summary>
    Public p6TransfAlmox As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Data Transf", "C"},
        {"Cód Origem", "E"},
        {"Descrição Origem", "E"},
        {"Almox Origem", "E"},
        {"Cód Destino", "E"},
        {"Descrição Destino", "E"},
        {"Almox Destino", "E"}
    }

    ''' <summary>
    ''' TransfAlmox, TransfSaldo and TransfSucata share identical titles and expressions. Each
    ''' formats both the record date and data_transferencia and lists origin and destination codes,
    ''' descriptions and almox side by side.
    ''' </summary>
    Public p7TransfAlmox As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "CONVERT(DATE_FORMAT(data_transferencia,'%d/%m/%Y') USING utf8) as data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    Public p8TransfAlmox As String() = {
        "id",
        "data",
        "data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    ''' <summary>
    ''' Campos da pesquisa: Transferência de Saldo
    ''' </summary>
    Public p6TransfSaldo As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Data Transf", "C"},
        {"Cód Origem", "E"},
        {"Descrição Origem", "E"},
        {"Almox Origem", "E"},
        {"Cód Destino", "E"},
        {"Descrição Destino", "E"},
        {"Almox Destino", "E"}
    }

    Public p7TransfSaldo As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "CONVERT(DATE_FORMAT(data_transferencia,'%d/%m/%Y') USING utf8) as data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    Public p8TransfSaldo As String() = {
        "id",
        "data",
        "data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    ''' <summary>
    ''' Campos da pesquisa: Transferência de Sucata
    ''' </summary>
    Public p6TransfSucata As String(,) = {
        {"Código", "D"},
        {"Data", "C"},
        {"Data Transf", "C"},
        {"Cód Origem", "E"},
        {"Descrição Origem", "E"},
        {"Almox Origem", "E"},
        {"Cód Destino", "E"},
        {"Descrição Destino", "E"},
        {"Almox Destino", "E"}
    }

    Public p7TransfSucata As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data,'%d/%m/%Y') USING utf8) as data",
        "CONVERT(DATE_FORMAT(data_transferencia,'%d/%m/%Y') USING utf8) as data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    Public p8TransfSucata As String() = {
        "id",
        "data",
        "data_transferencia",
        "id_origem",
        "descr_origem",
        "almox_origem",
        "id_destino",
        "descr_destino",
        "almox_destino"
    }

    ''' <summary>
    ''' Campos da pesquisa: Ordem de Vida
    ''' </summary>
    Public p6OrdemVida As String(,) = {
        {"Código", "D"},
        {"Tipo", "E"},
        {"Ordem", "E"},
        {"Subordem", "E"},
        {"Descrição", "E"},
        {"Data ACOC", "E"}
    }

    ''' <summary>
    ''' Used by PesquisaOrdem when a separate order database is configured. Its column names
    ''' (id_ordem, modelo_ordem, cod_ordem, sub_ordem) differ from those of the local ordem table,
    ''' so it cannot share p7Ordem.
    ''' </summary>
    Public p7OrdemVida As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "CONVERT(DATE_FORMAT(acoc_dt_emissao,'%d/%m/%Y') USING utf8) as acoc_dt_emissao"
    }

    Public p8OrdemVida As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "acoc_dt_emissao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Tipo de Ordem de Vida
    ''' </summary>
    Public p6TipoOrdemVida As String(,) = {
        {"Id", "D"},
        {"Ordem", "C"},
        {"Descrição", "E"},
        {"Conta ", "C"}
    }

    ''' <summary>
    ''' Keyed by id_tipo_ordem, with the order code and the account code both under code C.
    ''' </summary>
    Public p7TipoOrdemVida As String() = {
        "id_tipo_ordem",
        "cod_tipo_ordem",
        "descricao",
        "cod_conta"
    }

    Public p8TipoOrdemVida As String() = {
        "id_tipo_ordem",
        "cod_tipo_ordem",
        "descricao",
        "cod_conta"
    }

    ''' <summary>
    ''' Campos da pesquisa: Item Orçamentario
    ''' </summary>
    Public p6ItemOrcVida As String(,) = {
        {"Id", "D"},
        {"Descrição", "E"}
    }

    Public p7ItemOrcVida As String() = {
        "id_item_orc",
        "descricao"
    }

    Public p8ItemOrcVida As String() = {
        "id_item_orc",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Material MinMax
    ''' </summary>
    Public p6MatMinMax As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Saldo Físico", "D"},
        {"Almox", "C"},
        {"Mínimo", "D"},
        {"Máximo", "D"},
        {"Tol. Mínima (%)", "D"},
        {"Tol. Máxima (%)", "D"},
        {"Regional", "D"}
    }

    ''' <summary>
    ''' Description and physical balance come from correlated subqueries. descricao is matched on
    ''' material.id. saldo_fisico is matched on the material_detalhe row with the same id, almox and
    ''' regional; if no detail row matches, it is NULL. If more than one matches, MySQL stops the
    ''' query with a subquery-returns-more-than-one-row error.
    ''' </summary>
    Public p7MatMinMax As String() = {
        "id",
        "(SELECT descricao FROM material WHERE material.id=material_minmax.id) AS descricao",
        "(SELECT saldo_fisico FROM material_detalhe WHERE material_detalhe.id=material_minmax.id AND almox=material_minmax.almox AND regional=material_minmax.regional) AS saldo_fisico",
        "almox",
        "minimo",
        "maximo",
        "tolerancia_min",
        "tolerancia_max",
        "regional"
    }

    Public p8MatMinMax As String() = {
        "id"
    }

    ''' <summary>
    ''' Campos da pesquisa: Veículo
    ''' </summary>
    Public p6Veiculo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Placa", "E"},
        {"Marca", "E"},
        {"Ano", "E"},
        {"Modelo", "E"}
    }

    ''' <summary>
    ''' Used by PesquisarVeiculo on veiculo in the configured vehicles database. The Marca title
    ''' shows descricao_marca, read directly from that table.
    ''' </summary>
    Public p7Veiculo As String() = {
        "id",
        "descricao",
        "placa",
        "descricao_marca",
        "ano",
        "modelo"
    }

    Public p8Veiculo As String() = {
        "id",
        "descricao",
        "placa",
        "descricao_marca",
        "ano",
        "modelo"
    }

    ''' <summary>
    ''' Campo da pesquisa: Fabricante
    ''' </summary>
    Public p6Fabricante As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7Fabricante As String() = {
        "id",
        "descricao"
    }

    Public p8Fabricante As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Medidor
    ''' </summary>
    Public p6Medidor As String(,) = {
        {"Código", "D"},
        {"Código Almox", "D"},
        {"Número", "E"},
        {"Modelo", "E"},
        {"Fase", "E"},
        {"Dígitos", "D"},
        {"Tipo", "E"},
        {"Fabricante", "E"},
        {"Última Leitura", "D"}
    }

    ''' <summary>
    ''' Nine expressions for nine titles, read from medidor in the database passed to
    ''' PesquisaMedidor. ultima_leitura_kwh is listed unformatted.
    ''' </summary>
    Public p7Medidor As String() = {
        "id",
        "id_almox",
        "numero",
        "modelo",
        "fase_ligacao",
        "numero_digitos",
        "descricao_tipo_medidor",
        "descricao_fabricante",
        "ultima_leitura_kwh"
    }

    Public p8Medidor As String() = {
        "id",
        "id_almox",
        "numero",
        "modelo",
        "fase_ligacao",
        "numero_digitos",
        "descricao_tipo_medidor",
        "descricao_fabricante",
        "ultima_leitura_kwh"
    }

    ''' <summary>
    ''' The last title is the single letter P, shown over the prioridade column.
    ''' </summary>
    Public p6OS As String(,) = {
        {"Código", "D"},
        {"Protocolo", "E"},
        {"Data", "C"},
        {"Zona/Livro/Conta", "E"},
        {"Solicitante", "E"},
        {"Descrição", "E"},
        {"P", "C"}
    }

    ''' <summary>
    ''' Keyed by cod instead of id. data_soli is formatted and aliased as data, a name different
    ''' from its source column, while p8OS filters on data_soli itself.
    ''' </summary>
    Public p7OS As String() = {
        "cod",
        "protocolo",
        "CONVERT(DATE_FORMAT(data_soli,'%d/%m/%Y') USING utf8) as data",
        "zlc",
        "nomesol",
        "descr_serv",
        "prioridade"
    }

    Public p8OS As String() = {
        "cod",
        "protocolo",
        "data_soli",
        "zlc",
        "nomesol",
        "descr_serv",
        "prioridade"
    }


    ''' <summary>
    ''' Campos da pesquisa: Tipos de Custo de Reparo
    ''' </summary>
    Public p6TipoCustoReparo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7TipoCustoReparo As String() = {
        "id",
        "descricao"
    }

    Public p8TipoCustoReparo As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Croqui
    ''' </summary>
    Public p6Croqui As String(,) = {
        {"Código", "D"},
        {"Orçamento", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' id_orcamento is listed as a number under Orçamento, without the id_string lookup that
    ''' p7Projeto performs.
    ''' </summary>
    Public p7Croqui As String() = {
        "id",
        "id_orcamento",
        "descricao"
    }

    Public p8Croqui As String() = {
        "id",
        "id_orcamento",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Municipios Geokeys
    ''' </summary>
    Public p6IBGE As String(,) = {
        {"Código", "D"},
        {"Código Município", "D"},
        {"Município", "D"},
        {"Código UF", "E"},
        {"UF", "E"}
    }

    ''' <summary>
    ''' Five plain columns. Município carries code D even though nome_municipio holds text.
    ''' </summary>
    Public p7IBGE As String() = {
        "id",
        "cod_municipio",
        "nome_municipio",
        "cod_uf",
        "uf"
    }

    Public p8IBGE As String() = {
        "id",
        "cod_municipio",
        "nome_municipio",
        "cod_uf",
        "uf"
    }

    ''' <summary>
    ''' Campos da pesquisa: NF Serviços
    ''' </summary>
    Public p6NFServicos As String(,) = {
        {"Código", "D"},
        {"Documento", "D"},
        {"Data Lançamento", "D"},
        {"Data NF", "E"}
    }

    ''' <summary>
    ''' Both dates are listed as stored, without DATE_FORMAT, so they appear in MySQL's default date
    ''' form.
    ''' </summary>
    Public p7NFServicos As String() = {
        "id",
        "documento",
        "data_lancamento",
        "data_nf"
    }

    Public p8NFServicos As String() = {
        "id",
        "documento",
        "data_lancamento",
        "data_nf"
    }

    ''' <summary>
    ''' Campos da pesquisa: Contabilização de Natureza
    ''' </summary>
    Public p6Contabilizacao As String(,) = {
        {"Id", "E"},
        {"Almox", "C"},
        {"Natureza", "E"},
        {"Conta Débito", "C"},
        {"Conta Crédito", "C"},
        {"Histórico", "E"},
        {"Custo", "C"},
        {"Descrição Custo", "C"}
    }

    ''' <summary>
    ''' This trio and the Contabilizacao_item trio hold identical titles and expressions, eight
    ''' columns each.
    ''' </summary>
    Public p7Contabilizacao As String() = {
        "id",
        "almox",
        "natureza",
        "debito",
        "credito",
        "historico",
        "id_custo",
        "desc_custo"
    }

    Public p8Contabilizacao As String() = {
        "id",
        "almox",
        "natureza",
        "debito",
        "credito",
        "historico",
        "id_custo",
        "desc_custo"
    }

    ''' <summary>
    ''' Campos da pesquisa: Contabilização de Natureza Item
    ''' </summary>
    Public p6Contabilizacao_item As String(,) = {
        {"Id", "E"},
        {"Almox", "C"},
        {"Natureza", "E"},
        {"Conta Débito", "C"},
        {"Conta Crédito", "C"},
        {"Histórico", "E"},
        {"Custo", "C"},
        {"Descrição Custo", "C"}
    }

    Public p7Contabilizacao_item As String() = {
        "id",
        "almox",
        "natureza",
        "debito",
        "credito",
        "historico",
        "id_custo",
        "desc_custo"
    }

    Public p8Contabilizacao_item As String() = {
        "id",
        "almox",
        "natureza",
        "debito",
        "credito",
        "historico",
        "id_custo",
        "desc_custo"
    }

    ''' <summary>
    ''' Campos da pesquisa: Contabilização de Natureza Item - Atualizado (v2)
    ''' </summary>
    Public p6Contabilizacao_item_v2 As String(,) = {
        {"Id", "E"},
        {"Almox", "E"},
        {"IdNatureza", "E"},
        {"Natureza", "C"},
        {"Conta Crédito", "C"},
        {"Conta Débito", "C"},
        {"Histórico", "E"}
    }

    ''' <summary>
    ''' Compared with the earlier Contabilizacao trios, Id_natureza is added, credito comes before
    ''' debito and the cost columns are gone. The titles in p6Contabilizacao_item_v2 follow that
    ''' same order.
    ''' </summary>
    Public p7Contabilizacao_item_v2 As String() = {
        "id",
        "almox",
        "Id_natureza",
        "natureza",
        "credito",
        "debito",
        "historico"
    }

    Public p8Contabilizacao_item_v2 As String() = {
        "id",
        "almox",
        "Id_natureza",
        "natureza",
        "credito",
        "debito",
        "historico"
    }

    ''' <summary>
    ''' Campos da pesquisa: NF Servicos - Pesq
    ''' </summary>
    Public p6NFServicos_Pesq As String(,) = {
        {"Código", "D"},
        {"Documento", "E"},
        {"Fornecedor", "E"},
        {"Valor NF", "E"},
        {"Data Lançamento", "D"},
        {"Data NF", "E"}
    }

    ''' <summary>
    ''' Adds nome_fornecedor and valor_nf to the four columns of p7NFServicos; the dates stay
    ''' unformatted.
    ''' </summary>
    Public p7NFServicos_Pesq As String() = {
        "id",
        "documento",
        "nome_fornecedor",
        "valor_nf",
        "data_lancamento",
        "data_nf"
    }

    Public p8NFServicos_Pesq As String() = {
        "id",
        "documento",
        "nome_fornecedor",
        "valor_nf",
        "data_lancamento",
        "data_nf"
    }

    ''' <summary>
    ''' Campos da pesquisa: Cidade SELTEZA
    ''' </summary>
    Public p6Cidadenss As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Relies on table aliases a and b, so the table expression given with this trio must define
    ''' them. Each city is shown as its description joined to b.sigla with a hyphen.
    ''' </summary>
    Public p7Cidadenss As String() = {
        "a.id",
        "concat(a.descricao,'-', b.sigla)"
    }

    Public p8Cidadenss As String() = {
        "a.id",
        "concat(a.descricao,'-', b.sigla)"
    }

    ''' <summary>
    ''' Campos da pesquisa: Grupo de Tensao
    ''' </summary>
    Public p6GrupoTensao As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7GrupoTensao As String() = {
        "id",
        "descricao"
    }

    Public p8GrupoTensao As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Classe de Consumo
    ''' </summary>
    Public p6ClasseConsumo As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7ClasseConsumo As String() = {
        "id",
        "descricao"
    }

    Public p8ClasseConsumo As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Classe de Consumo Comunicação
    ''' </summary>
    Public p6ClasseConsumoComunicacao As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7ClasseConsumoComunicacao As String() = {
        "id",
        "descricao"
    }

    Public p8ClasseConsumoComunicacao As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Tipo de Assinante
    ''' </summary>
    Public p6TipoAssinante As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7TipoAssinante As String() = {
        "id",
        "descricao"
    }

    Public p8TipoAssinante As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Tipo de Nota
    ''' </summary>
    Public p6TipoNota As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    Public p7TipoNota As String() = {
        "id",
        "descricao"
    }

    Public p8TipoNota As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Centro Custo
    ''' </summary>
    Public centroCustoP6 As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"}
    }

    ''' <summary>
    ''' Uses the plain numeric id, unlike p7CentroCusto, which lists id_string. The names follow a
    ''' suffix style, centroCustoP6, P7 and P8.
    ''' </summary>
    Public centroCustoP7 As String() = {
        "id",
        "descricao"
    }

    Public centroCustoP8 As String() = {
        "id",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Contrato
    ''' </summary>
    Public contratoP6 As String(,) = {
        {"Código", "D"},
        {"Contrato", "E"},
        {"Contratada", "E"}
    }

    ''' <summary>
    ''' Three plain columns: the key, the contract and the contracted party.
    ''' </summary>
    Public contratoP7 As String() = {
        "id",
        "contrato",
        "contratada"
    }

    Public contratoP8 As String() = {
        "id",
        "contrato",
        "contratada"
    }

    ''' <summary>
    ''' Campos da pesquisa: Centro Custo SRP
    ''' </summary>
    Public centroCustoSRP6 As String(,) = {
        {"Código", "D"},
        {"ID String", "E"},
        {"Descrição", "E"}
    }

    Public centroCustoSRP7 As String() = {
        "id",
        "id_string",
        "descricao"
    }

    Public centroCustoSRP8 As String() = {
        "id",
        "id_string",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Produtos
    ''' </summary>
    Public p6Produto As String(,) = {
        {"Código", "D"},
        {"Descrição", "E"},
        {"Unidade", "C"}
    }

    ''' <summary>
    ''' Used by PesquisarProduto on produto in the configured vehicles database.
    ''' </summary>
    Public p7Produto As String() = {
        "id",
        "descricao",
        "unidade"
    }

    Public p8Produto As String() = {
        "id",
        "descricao",
        "unidade"
    }

    ''' <summary>
    ''' Campos da pesquisa: Almox CentroCusto
    ''' </summary>
    Public p6CentroCustoAlmox As String(,) = {
        {"Código", "D"},
        {"Centro de custo", "E"},
        {"Descrição", "E"}
    }

    Public p7CentroCustoAlmox As String() = {
        "id",
        "id_string",
        "Descricao"
    }

    Public p8CentroCustoAlmox As String() = {
        "id",
        "id_string",
        "Descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Ordem
    ''' </summary>
    Public p6Ordem As String(,) = {
        {"Código", "D"},
        {"Tipo", "E"},
        {"Ordem", "E"},
        {"Subordem", "E"},
        {"Descrição", "E"},
        {"Data ACOC", "E"}
    }

    ''' <summary>
    ''' Trio for the fallback branch of PesquisaOrdem on the local ordem table. data_acoc is
    ''' formatted as dd/mm/yyyy, and the filter side keeps the raw column.
    ''' </summary>
    Public p7Ordem As String() = {
        "id",
        "tipo",
        "ordem",
        "subordem",
        "descricao",
        "CONVERT(DATE_FORMAT(data_acoc,'%d/%m/%Y') USING utf8) as data_acoc"
    }

    Public p8Ordem As String() = {
        "id",
        "tipo",
        "ordem",
        "subordem",
        "descricao",
        "data_acoc"
    }

    ''' <summary>
    ''' Campos da pesquisa: Ordem
    ''' </summary>
    Public p6OrdemODI As String(,) = {
        {"Código", "D"},
        {"Tipo", "E"},
        {"Ordem", "E"},
        {"Subordem", "E"},
        {"Descrição", "E"},
        {"Data ACOC", "E"},
        {"Data Emissão ACOC", "E"}
    }

    ''' <summary>
    ''' The Data ACOC column is built from dt_fim and aliased data_acoc, while Data Emissão ACOC
    ''' shows acoc_dt_emissao unformatted.
    ''' </summary>
    Public p7OrdemODI As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "CONVERT(DATE_FORMAT(dt_fim,'%d/%m/%Y') USING utf8) as data_acoc",
        "acoc_dt_emissao"
    }

    Public p8OrdemODI As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "dt_fim",
        "acoc_dt_emissao"
    }

    ''' <summary>
    ''' Same titles as p6OrdemODI; the ODD trio repeats the ODI expressions entry for entry.
    ''' </summary>
    Public p6OrdemODD As String(,) = {
        {"Código", "D"},
        {"Tipo", "E"},
        {"Ordem", "E"},
        {"Subordem", "E"},
        {"Descrição", "E"},
        {"Data ACOC", "E"},
        {"Data Emissão ACOC", "E"}
    }

    Public p7OrdemODD As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "CONVERT(DATE_FORMAT(dt_fim,'%d/%m/%Y') USING utf8) as data_acoc",
        "acoc_dt_emissao"
    }

    Public p8OrdemODD As String() = {
        "id_ordem",
        "modelo_ordem",
        "cod_ordem",
        "sub_ordem",
        "descricao",
        "dt_fim",
        "acoc_dt_emissao"
    }

    ''' <summary>
    ''' Three plain columns: key, CFOP code and description.
    ''' </summary>
    Public cfopPesqP6 As String(,) = {
        {"Código", "D"},
        {"CFOP", "E"},
        {"Descrição", "E"}
    }

    Public cfopPesqP7 As String() = {
        "id",
        "cfop",
        "descricao"
    }

    Public cfopPesqP8 As String() = {
        "id",
        "cfop",
        "descricao"
    }

    ''' <summary>
    ''' Only the evaluation date is formatted; assinatura is listed as stored.
    ''' </summary>
    Public p6Avaliacao As String(,) = {
        {"Código", "D"},
        {"Data Avaliação", "C"},
        {"Assinatura", "C"}
    }

    Public p7Avaliacao As String() = {
        "id",
        "CONVERT(DATE_FORMAT(data_avaliacao,'%d/%m/%Y') USING utf8) as data_avaliacao",
        "assinatura"
    }

    Public p8Avaliacao As String() = {
        "id",
        "data_avaliacao",
        "assinatura"
    }

    ''' <summary>
    ''' Seven titles for seven expressions. p7 writes Codigo capitalised and p8 writes codigo. MySQL
    ''' column names are case-insensitive, so both refer to the same column.
    ''' </summary>
    Public naturezaRendimentoPesqP6 As String(,) = {
        {"ID", "D"},
        {"Código", "D"},
        {"Descrição", "E"},
        {"Tributação Exterior", "E"},
        {"Tributo", "E"},
        {"Código Receita", "D"},
        {"Período", "E"}
    }

    Public naturezaRendimentoPesqP7 As String() = {
        "id",
        "Codigo",
        "descricao",
        "tributacaoExterior",
        "tributo",
        "cod_receita",
        "periodo"
    }

    Public naturezaRendimentoPesqP8 As String() = {
        "id",
        "codigo",
        "descricao",
        "tributacaoExterior",
        "tributo",
        "cod_receita",
        "periodo"
    }

    ''' <summary>
    ''' Three plain columns, listed and filtered alike.
    ''' </summary>
    Public contaPesqP6 As String(,) = {
        {"Código", "D"},
        {"Conta", "E"},
        {"Descrição", "E"}
    }

    Public contaPesqP7 As String() = {
        "id",
        "conta",
        "descricao"
    }

    Public contaPesqP8 As String() = {
        "id",
        "conta",
        "descricao"
    }

    ''' <summary>
    ''' Campos da pesquisa: Código de Serviço
    ''' </summary>
    Public p6CodServico As String(,) = {
        {"Código", "D"},
        {"Código Serviço", "C"},
        {"descrição", "E"}
    }

    ''' <summary>
    ''' Código Serviço carries code C, unlike the D of the key column before it.
    ''' </summary>
    Public p7CodServico As String() = {
        "id",
        "codigo_servico",
        "descricao"
    }

    Public p8CodServico As String() = {
        "id",
        "codigo_servico",
        "descricao"
    }

#End Region

#Region "Pesquisas"

    ''' <summary>
    ''' Opens a colaborador search in the database named by pBdVeiculos, wrapped in backticks, so
    ''' pBdVeiculos = veic gives the table `veic`.`colaborador`. pCriterioOpcional is handed over
    ''' unchanged and defaults to an empty string.
    ''' </summary>
    Public Sub PesquisaColaborador(ByRef pFormOrigem As System.Windows.Forms.Form,
                                   ByVal pMetodoOrigem As String,
                                   ByVal pBdVeiculos As String,
                                   Optional ByVal pCriterioOpcional As String = "")
        ' A new form per call, so several search windows can be open at once, each holding its own
        ' settings.
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Colaborador"
            .p1FormOrigem = pFormOrigem
            ' The method name is passed as text, so a misspelt name is not caught when this module
            ' compiles.
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`" & pBdVeiculos & "`.`colaborador`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Colaborador
            .p7ColunasLista = p7Colaborador
            .p8ColunasFiltro = p8Colaborador
            ' Every Sub in this module sets p9RetornarResultado to True before showing the form.
            .p9RetornarResultado = True
            ' Show with an owner opens the window modelessly above pFormOrigem and returns at
            ' once, so this Sub ends before the user picks anything. The property assignments
            ' above come first so they are in place when the form loads.
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Lists the entrada table of the current connection ordered by id, showing the three dates
    ''' formatted by p7Entrada.
    ''' </summary>
    Public Sub PesquisaEntrada(ByVal pFormOrigem As System.Windows.Forms.Form,
                               ByVal pMetodoOrigem As String,
                               Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Entrada"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`entrada`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Entrada
            .p7ColunasLista = p7Entrada
            .p8ColunasFiltro = p8Entrada
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches fabricacao ordered by id, with the linked exit and entry codes padded to five
    ''' digits.
    ''' </summary>
    Public Sub PesquisaFabricacao(ByVal pFormOrigem As System.Windows.Forms.Form,
                                  ByVal pMetodoOrigem As String,
                                  Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Fabricação de Materiais"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`fabricacao`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Fabricacao
            .p7ColunasLista = p7Fabricacao
            .p8ColunasFiltro = p8Fabricacao
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as PesquisaColaborador, with the database name taken from pBdMedicao and the
    ''' fabricante table.
    ''' </summary>
    Public Sub PesquisaFabricante(ByRef pFormOrigem As System.Windows.Forms.Form,
                                  ByVal pMetodoOrigem As String,
                                  ByVal pBdMedicao As String,
                                  Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Fabricante"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`" & pBdMedicao & "`.`fabricante`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Fabricante
            .p7ColunasLista = p7Fabricante
            .p8ColunasFiltro = p8Fabricante
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches familia ordered by id. The Sim/Não column comes from the IF expression in
    ''' p7Familia.
    ''' </summary>
    Public Sub PesquisaFamilia(ByRef pFormOrigem As System.Windows.Forms.Form,
                               ByVal pMetodoOrigem As String,
                               Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Família"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`familia`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "id"
            .p6Colunas = p6Familia
            .p7ColunasLista = p7Familia
            .p8ColunasFiltro = p8Familia
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Orders by nome and passes the caller's criterion through. PesquisarFornecedor uses the same
    ''' trio with a fixed criterion and ordering by id.
    ''' </summary>
    Public Sub PesquisaFornecedor(ByVal pFormOrigem As System.Windows.Forms.Form,
                                  ByVal pMetodoOrigem As String,
                                  Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Fornecedor"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`fornecedor`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`nome`"
            .p6Colunas = p6Fornec
            .p7ColunasLista = p7Fornec
            .p8ColunasFiltro = p8Fornec
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Reads imobilizado records from imob in the database named by the configuration key
    ''' integracao.bd.imob.
    ''' </summary>
    Public Sub PesquisaImob(ByVal pFormOrigem As System.Windows.Forms.Form,
                            ByVal pMetodoOrigem As String,
                            Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Imobilizado"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`" & getConfig("integracao.bd.imob", "") & "`.`imob`"
            .p4CriterioOpcional = pCriterioOpcional
            ' Ordering on the three numeric date parts gives chronological order, which the
            ' d/m/yyyy text built in p7Imob would not.
            .p5OrdemListagem = "ano_imob,mes_imob,dia_imob"
            .p6Colunas = p6Imob
            .p7ColunasLista = p7Imob
            .p8ColunasFiltro = p8Imob
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    Public Sub PesquisaLaudo(ByRef pFormOrigem As System.Windows.Forms.Form,
                             ByVal pMetodoOrigem As String,
                             Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Laudo"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`laudo`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Laudo
            .p7ColunasLista = p7Laudo
            .p8ColunasFiltro = p8Laudo
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' pTabelaOpcional comes before pCriterioOpcional, so a caller that wants only a criterion must
    ''' also pass the table or use a named argument. Results are ordered by `descricao`.
    ''' </summary>
    Public Sub PesquisaMaterial(ByRef pFormOrigem As System.Windows.Forms.Form,
                                ByVal pMetodoOrigem As String,
                                Optional ByVal pTabelaOpcional As String = "`material`",
                                Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Material"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            ' The table expression is used as given. It still has to expose the name material,
            ' because p7MatSimples qualifies every column with it.
            .p3Tabela = pTabelaOpcional
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`descricao`"
            .p6Colunas = p6MatSimples
            .p7ColunasLista = p7MatSimples
            .p8ColunasFiltro = p8MatSimples
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as PesquisaFabricante, reading medidor from the database named by pBdMedicao.
    ''' </summary>
    Public Sub PesquisaMedidor(ByRef pFormOrigem As System.Windows.Forms.Form,
                               ByVal pMetodoOrigem As String,
                               ByVal pBdMedicao As String,
                               Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Medidor"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`" & pBdMedicao & "`.`medidor`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Medidor
            .p7ColunasLista = p7Medidor
            .p8ColunasFiltro = p8Medidor
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches orcamento ordered by id, with the recursos labels computed by the IF expression in
    ''' p7Orc.
    ''' </summary>
    Public Sub PesquisaOrcamento(ByRef pFormOrigem As System.Windows.Forms.Form,
                                 ByVal pMetodoOrigem As String,
                                 Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Orçamento"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`orcamento`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Orc
            .p7ColunasLista = p7Orc
            .p8ColunasFiltro = p8Orc
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Chooses between two sources depending on whether a separate order database is configured,
    ''' and uses a different trio and ordering column for each.
    ''' </summary>
    Public Sub PesquisaOrdem(ByVal pFormOrigem As System.Windows.Forms.Form,
                                  ByVal pMetodoOrigem As String,
                                  Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        ' The configuration is read on every call, so a changed setting takes effect the next time
        ' the search opens.
        Dim vBD_Vida As String = getConfig("integracao.bd.vida", "")
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Ordem"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            ' With a configured name, the search reads cad_ordem from that database, ordered by
            ' id_ordem, using the OrdemVida column names.
            If vBD_Vida.Length > 0 Then
                .p3Tabela = "`" & vBD_Vida & "`.`cad_ordem`"
                .p4CriterioOpcional = pCriterioOpcional
                .p5OrdemListagem = "`id_ordem`"
                .p6Colunas = p6OrdemVida
                .p7ColunasLista = p7OrdemVida
                .p8ColunasFiltro = p8OrdemVida
            Else
                ' Otherwise the local ordem table is used, ordered by id, with the Ordem trio; the
                ' criterion is passed in both branches.
                .p3Tabela = "`ordem`"
                .p4CriterioOpcional = pCriterioOpcional
                .p5OrdemListagem = "`id`"
                .p6Colunas = p6Ordem
                .p7ColunasLista = p7Ordem
                .p8ColunasFiltro = p8Ordem
            End If
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches prestador_servico ordered by id, with man-hour values shown with comma decimals.
    ''' </summary>
    Public Sub PesquisaPrestadorServico(ByVal pFormOrigem As System.Windows.Forms.Form,
                                        ByVal pMetodoOrigem As String,
                                        Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Prestador de Serviços"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`prestador_servico`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Prestador
            .p7ColunasLista = p7Prestador
            .p8ColunasFiltro = p8Prestador
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches orcamento_projeto. Each row's budget code comes from the subquery in p7Projeto.
    ''' </summary>
    Public Sub PesquisaProjeto(ByVal pFormOrigem As System.Windows.Forms.Form,
                               ByVal pMetodoOrigem As String,
                               Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Projeto"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`orcamento_projeto`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Projeto
            .p7ColunasLista = p7Projeto
            .p8ColunasFiltro = p8Projeto
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Lists reparo newest id first because of the DESC ordering, unlike the ascending id order of
    ''' most searches here.
    ''' </summary>
    Public Sub PesquisaReparo(ByVal pFormOrigem As System.Windows.Forms.Form,
                          ByVal pMetodoOrigem As String,
                              Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Reparo"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`reparo`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id` DESC"
            .p6Colunas = p6Reparo
            .p7ColunasLista = p7Reparo
            .p8ColunasFiltro = p8Reparo
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches saida ordered by id, with the requisition and exit dates formatted.
    ''' </summary>
    Public Sub PesquisaSaida(ByRef pFormOrigem As System.Windows.Forms.Form,
                             ByVal pMetodoOrigem As String,
                             Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Saída"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`saida`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Saida
            .p7ColunasLista = p7Saida
            .p8ColunasFiltro = p8Saida
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches servico ordered by id; man-hours and line type are converted for display by
    ''' p7Servico.
    ''' </summary>
    Public Sub PesquisaServico(ByRef pFormOrigem As System.Windows.Forms.Form,
                               ByVal pMetodoOrigem As String,
                               Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Serviço"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`servico`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Servico
            .p7ColunasLista = p7Servico
            .p8ColunasFiltro = p8Servico
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches setor ordered by id with the two-column trio.
    ''' </summary>
    Public Sub PesquisaSetor(ByRef pFormOrigem As System.Windows.Forms.Form,
                             ByVal pMetodoOrigem As String,
                             Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Setor"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`setor`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6Setor
            .p7ColunasLista = p7Setor
            .p8ColunasFiltro = p8Setor
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Reads the ordem table but lists sub-orders: ordered by `subordem`, and the only Sub here
    ''' that also sets p10GroupBy.
    ''' </summary>
    Public Sub PesquisaSubOrdem(ByRef pFormOrigem As System.Windows.Forms.Form,
                                ByVal pMetodoOrigem As String,
                                Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Sub-Ordem"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`ordem`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`subordem`"
            .p6Colunas = p6SubOrdem
            .p7ColunasLista = p7SubOrdem
            .p8ColunasFiltro = p8SubOrdem
            .p9RetornarResultado = True
            ' Grouping on `subordem` gives one listed row per distinct subordem value.
            .p10GroupBy = "`subordem`"
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches tipo_custo_reparo with the two-column trio.
    ''' </summary>
    Public Sub PesquisaTipoCustoReparo(ByRef pFormOrigem As System.Windows.Forms.Form,
                                       ByVal pMetodoOrigem As String,
                                      Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Tipo de Custo de Reparo"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`tipo_custo_reparo`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = ""
            .p6Colunas = p6TipoCustoReparo
            .p7ColunasLista = p7TipoCustoReparo
            .p8ColunasFiltro = p8TipoCustoReparo
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Pesquisa utilizada inicialmente para seleção de Logradouros do Banco de Dados GeoKeyWin (Sistema LinkCenter) 
    ''' </summary>
    ''' <param name="pstrBD_LinkCenter">Parâmetro com o nome do Banco de Dados</param>
    Public Sub PesquisaRuaLC(ByRef pFormOrigem As System.Windows.Forms.Form,
                             ByVal pMetodoOrigem As String,
                             ByVal pstrBD_LinkCenter As String,
                             Optional ByVal pCriterioOpcional As String = "")
        ' The database name is joined without backticks, so it must be a valid identifier as
        ' written, or the caller must include the backticks itself.
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Logradouro (LinkCenter)"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = pstrBD_LinkCenter & ".`logra_rua`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = ""
            .p6Colunas = p6RuaLC
            .p7ColunasLista = p7RuaLC
            .p8ColunasFiltro = p8RuaLC
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Reads orcamento_croqui from the current connection; the table name is fixed and does not
    ''' include pstrBD_LinkCenter.
    ''' </summary>
    Public Sub PesquisaCroqui(ByRef pFormOrigem As System.Windows.Forms.Form,
                             ByVal pMetodoOrigem As String,
                             ByVal pstrBD_LinkCenter As String,
                             Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p0TituloJanelaPesquisa = "Pesquisar Croqui"
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "`orcamento_croqui`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = ""
            .p6Colunas = p6Croqui
            .p7ColunasLista = p7Croqui
            .p8ColunasFiltro = p8Croqui
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Sets no p0TituloJanelaPesquisa, so the window keeps the title frmPesquisaSimples has by
    ''' default. The same holds for the four Subs below.
    ''' </summary>
    Public Sub PesquisarCusto(ByRef pFormOrigem As System.Windows.Forms.Form,
                              ByVal pMetodoOrigem As String,
                              Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            ' The configured vehicles database name is joined to .custo_outros without backticks.
            .p3Tabela = getConfig("integracao.bd.veiculos", "") & ".custo_outros"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "id"
            .p6Colunas = p6CustosOutros
            .p7ColunasLista = p7CustosOutros
            .p8ColunasFiltro = p8CustosOutros
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches veiculo in the configured vehicles database, ordered by id.
    ''' </summary>
    Public Sub PesquisarVeiculo(ByRef pFormOrigem As System.Windows.Forms.Form,
                              ByVal pMetodoOrigem As String,
                              Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = getConfig("integracao.bd.veiculos", "") & ".veiculo"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "id"
            .p6Colunas = p6Veiculo
            .p7ColunasLista = p7Veiculo
            .p8ColunasFiltro = p8Veiculo
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Uses the same trio as PesquisaFornecedor but orders by id instead of nome.
    ''' </summary>
    Public Sub PesquisarFornecedor(ByRef pFormOrigem As System.Windows.Forms.Form,
                              ByVal pMetodoOrigem As String,
                              Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = "fornecedor"
            ' The criterion is the fixed text fornecedor=1, so only rows whose fornecedor column
            ' equals 1 are listed.
            .p4CriterioOpcional = "fornecedor=1"
            .p5OrdemListagem = "id"
            .p6Colunas = p6Fornec
            .p7ColunasLista = p7Fornec
            .p8ColunasFiltro = p8Fornec
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub


    ''' <summary>
    ''' Searches produto in the configured vehicles database, ordered by id.
    ''' </summary>
    Public Sub PesquisarProduto(ByRef pFormOrigem As System.Windows.Forms.Form,
                              ByVal pMetodoOrigem As String,
                              Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = getConfig("integracao.bd.veiculos", "") & ".produto"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "id"
            .p6Colunas = p6Produto
            .p7ColunasLista = p7Produto
            .p8ColunasFiltro = p8Produto
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

    ''' <summary>
    ''' Searches the fuel requisitions in the configured vehicles database. The table name is
    ''' backticked but the database name is not.
    ''' </summary>
    Public Sub PesquisaRequisicaoComb(ByVal pFormOrigem As System.Windows.Forms.Form,
                                      ByVal pMetodoOrigem As String,
                                      Optional ByVal pCriterioOpcional As String = "")
        Dim vFrmPesquisa As New frmPesquisaSimples
        With vFrmPesquisa
            .p1FormOrigem = pFormOrigem
            .p2MetodoOrigem = pMetodoOrigem
            .p3Tabela = getConfig("integracao.bd.veiculos", "") & ".`requisicao`"
            .p4CriterioOpcional = pCriterioOpcional
            .p5OrdemListagem = "`id`"
            .p6Colunas = p6OrdemRequisicaoComb
            .p7ColunasLista = p7OrdemRequisicaoComb
            .p8ColunasFiltro = p8OrdemRequisicaoComb
            .p9RetornarResultado = True
            .Show(pFormOrigem)
        End With
    End Sub

End Module
