using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using Microsoft.VisualBasic;

[Serializable()]
public class AfterUpdate : MarshalByRefObject
{
    public AfterUpdate(string path)
    {
        string pathFinalWebConfig = System.IO.Path.Combine(path, "Web.config");

        try
        {
            // Failures clearing the attribute are swallowed; the steps still run against the file.
            var fi = new System.IO.FileInfo(pathFinalWebConfig);
            // some file are always read-only , so remove this attribute if already set
            fi.Attributes = System.IO.FileAttributes.Normal;
        }
        catch (Exception ex)
        {
        }

        // Pega todas as classes que herdam a IUpdate
        var atualizacoes = from x in Assembly.GetAssembly(typeof(IUpdate)).GetTypes() where typeof(IUpdate).IsAssignableFrom(x) && !x.IsInterface select x;
        // Every concrete IUpdate in that assembly must have a public parameterless constructor, or
        // CreateInstance throws and the whole update stops.
        var listaClasses = new List<IUpdate>();

        // Adiciona na lista a instancia das classes
        foreach (var item in atualizacoes)
            listaClasses.Add(Activator.CreateInstance(item) as IUpdate);

        // verifica se há versões iguais
        var versoes = from x in listaClasses select x.Version();
        var countVersao = versoes.Count();
        // Two classes returning the same Version collapse into one distinct value, so the counts
        // differ exactly when some version repeats.
        var countVersaoGroup = versoes.Distinct().Count();

        // se há versões iguais, não continua
        if (countVersao != countVersaoGroup)
        {
            Interaction.MsgBox("Há classes com o mesmo número de versão", MsgBoxStyle.OkOnly, null);
            // No step runs at all when versions clash, since their relative order would be
            // undefined.
            return;
        }

        // Chama os metodo na ordem da versão
        foreach (var item in listaClasses.OrderBy(x => x.Version()))
            item.Run(pathFinalWebConfig);
    }
}
