// Stands in for Excel's Range object (the COM server "Excel.Application"): a block of a sheet's
// cells, from a top-left cell, so many rows by so many columns. Only the members the program uses
// (095 Util): Cells(row, column) and Columns(n) of it, Resize, and its Value (a value, or a 2-D
// array laid over the block) and NumberFormat, kept in the sheet.
using System;

namespace Excel
{
    public partial class Range
    {
        readonly Worksheet hoja;
        readonly bool porColumnas;
        internal readonly int Filas, Columnas;

        internal Range(Worksheet hoja, int fila, int columna, int filas, int columnas, bool porColumnas)
        {
            this.hoja = hoja;
            Row = fila;
            Column = columna;
            Filas = filas;
            Columnas = columnas;
            this.porColumnas = porColumnas;
        }

        public Worksheet Worksheet { get { return hoja; } }

        /// <summary>Row of the top-left cell (from 1).</summary>
        public int Row { get; }

        /// <summary>Column of the top-left cell (from 1).</summary>
        public int Column { get; }

        /// <summary>The cell at RowIndex, ColumnIndex counted from this range's top-left cell (1, 1).</summary>
        public Range this[object RowIndex, object ColumnIndex]
        {
            get { return new Range(hoja, Row + Convert.ToInt32(RowIndex) - 1, Column + Convert.ToInt32(ColumnIndex) - 1, 1, 1, false); }
        }

        /// <summary>On a sheet's Columns: the Index-th whole column. On other ranges: the Index-th cell,
        /// counted along the rows.</summary>
        public Range this[object Index]
        {
            get
            {
                int i = Convert.ToInt32(Index);
                if (porColumnas) return new Range(hoja, Row, Column + i - 1, Filas, 1, false);
                return new Range(hoja, Row + (i - 1) / Columnas, Column + (i - 1) % Columnas, 1, 1, false);
            }
        }

        /// <summary>The block of RowSize rows by ColumnSize columns from this range's top-left cell (a size
        /// left out stays as it is).</summary>
        public Range Resize([System.Runtime.InteropServices.Optional] object RowSize, [System.Runtime.InteropServices.Optional] object ColumnSize)
        {
            int filas = RowSize == null || RowSize is System.Reflection.Missing ? Filas : Convert.ToInt32(RowSize);
            int columnas = ColumnSize == null || ColumnSize is System.Reflection.Missing ? Columnas : Convert.ToInt32(ColumnSize);
            return new Range(hoja, Row, Column, filas, columnas, false);
        }

        /// <summary>Get: the top-left cell's value for a single cell, else a 2-D array (from 1, 1) of the
        /// block's values. Set: a 2-D array is laid over the block from its top-left cell (as far as
        /// both reach); any other value goes into every cell of the block. Nothing or DBNull empties
        /// a cell.</summary>
        public object Value
        {
            get
            {
                if (Filas == 1 && Columnas == 1) return Valor(Row, Column);
                var valores = Array.CreateInstance(typeof(object), new[] { Filas, Columnas }, new[] { 1, 1 });
                for (int f = 0; f < Filas; f++)
                    for (int c = 0; c < Columnas; c++)
                        valores.SetValue(Valor(Row + f, Column + c), f + 1, c + 1);
                return valores;
            }
            set
            {
                var valores = value as Array;
                if (valores != null && valores.Rank == 2)
                {
                    int f0 = valores.GetLowerBound(0), c0 = valores.GetLowerBound(1);
                    int filas = Math.Min(Filas, valores.GetLength(0)), columnas = Math.Min(Columnas, valores.GetLength(1));
                    for (int f = 0; f < filas; f++)
                        for (int c = 0; c < columnas; c++)
                            Poner(Row + f, Column + c, valores.GetValue(f0 + f, c0 + c));
                    return;
                }
                for (int f = 0; f < Filas; f++)
                    for (int c = 0; c < Columnas; c++)
                        Poner(Row + f, Column + c, value);
            }
        }

        /// <summary>Get: the top-left cell's number format. Set: the number format of every cell of the
        /// block; on whole columns, the columns' format, which (as in Excel) replaces the format of
        /// each of their cells.</summary>
        public object NumberFormat
        {
            get { return hoja.Formato(Row, Column); }
            set
            {
                string formato = Convert.ToString(value);
                if (Filas == Worksheet.MaxFilas)
                {
                    for (int c = 0; c < Columnas; c++)
                    {
                        hoja.FormatosColumna[Column + c] = formato;
                        foreach (var celda in hoja.Celdas)
                            if (celda.Key % (Worksheet.MaxColumnas + 1) == Column + c) celda.Value.Formato = null;
                    }
                    return;
                }
                for (int f = 0; f < Filas; f++)
                    for (int c = 0; c < Columnas; c++)
                        hoja.Celda(Row + f, Column + c, true).Formato = formato;
            }
        }

        object Valor(int fila, int columna)
        {
            Celda c = hoja.Celda(fila, columna, false);
            return c == null ? null : c.Valor;
        }

        void Poner(int fila, int columna, object valor)
        {
            if (valor is DBNull) valor = null;
            hoja.Celda(fila, columna, true).Valor = valor;
        }
    }
}
